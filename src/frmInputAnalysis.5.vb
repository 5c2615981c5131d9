Imports System.Text
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.CompilerServices
Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class Μ
        ''' <summary>
        ''' Every cast in this class throws InvalidCastException when target has another type, and
        ''' NullReferenceException when target is Nothing. ForeColor is inherited by child controls
        ''' that do not set their own.
        ''' </summary>
        Friend Shared Sub ejr(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dwg(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Format follows VB rules and the current culture; for example, Format(1234.5, "#,##0.00")
        ''' gives "1,234.50" under an English culture. Named styles such as "Fixed" or "Percent" are
        ''' accepted as well as patterns.
        ''' </summary>
        Friend Shared Function dwh(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        ''' <summary>
        ''' CStr uses the current culture, so 1.5 becomes "1,5" where the decimal separator is a
        ''' comma.
        ''' </summary>
        Friend Shared Function epc(value As Double) As String
            Return CStr(value)
        End Function

        ''' <summary>
        ''' VB treats a Nothing string as empty when concatenating, so a missing part drops out
        ''' instead of throwing.
        ''' </summary>
        Friend Shared Function ewx(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Sub dwi(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function egm() As Color
            Return Color.Black
        End Function

        Friend Shared Sub ejs(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dwj(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Function egn() As Color
            Return Color.Red
        End Function

        Friend Shared Sub ejt(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dwk(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub dwl(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function ego() As Color
            Return Color.Black
        End Function

        Friend Shared Sub eju(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dwm(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Function dwn(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function epd(value As Double) As String
            Return CStr(value)
        End Function

        Friend Shared Function ewy(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Sub dwo(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function egp() As Color
            Return Color.Black
        End Function

        Friend Shared Sub ejv(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dwp(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Function egq() As Color
            Return Color.Red
        End Function

        Friend Shared Sub ejw(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dwq(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub dwr(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function egr() As Color
            Return Color.Black
        End Function

        Friend Shared Sub ejx(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub dws(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Disabling a control also disables every control it contains.
        ''' </summary>
        Friend Shared Sub clq(target As Object, value As Boolean)
            CType(target, Control).Enabled = value
        End Sub

        Friend Shared Sub clr(target As Object, value As Boolean)
            CType(target, Control).Enabled = value
        End Sub

        Friend Shared Sub dwt(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub dwu(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub dwv(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub dww(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub dwx(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub dwy(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub dwz(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub dxa(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub dxb(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub dxc(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' MsgBox is modal and returns the button pressed. A Nothing title shows the application
        ''' title.
        ''' </summary>
        Friend Shared Function ewg(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' SelectTab(String) matches the TabPage Name property, not its caption Text, so renaming a
        ''' page breaks the call.
        ''' </summary>
        Friend Shared Sub dxd(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        ''' <summary>
        ''' Select sets the active control of the container instead of requesting keyboard focus
        ''' directly.
        ''' </summary>
        Friend Shared Sub bxh(target As Object)
            CType(target, Control).Select()
        End Sub

        Friend Shared Function egs() As Object
            Return Cursors.Default
        End Function

        ''' <summary>
        ''' value must be a Cursor; the Object-typed Cursors.Default from egs fits here.
        ''' </summary>
        Friend Shared Sub cte(target As Object, value As Object)
            CType(target, Control).Cursor = CType(value, Cursor)
        End Sub

        ''' <summary>
        ''' Log10 never throws. Log10(1000) = 3, Log10(0) is negative infinity and a negative value
        ''' gives NaN, and these values flow on into later arithmetic and formatting.
        ''' </summary>
        Friend Shared Function epe(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epf(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epg(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function eph(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epi(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epj(value As Double) As Double
            Return Math.Log10(value)
        End Function

        ''' <summary>
        ''' Math.Round sends halves to the nearest even number: 2.5 gives 2, 3.5 gives 4 and -2.5
        ''' gives -2.
        ''' </summary>
        Friend Shared Function epk(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function epl(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function epm(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function epn(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function egt() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' Pow(10, Log10(x)) returns x up to rounding; for example, Pow(10, 2.5) ≈ 316.23. A
        ''' negative number raised to a fractional power yields NaN, not an exception.
        ''' </summary>
        Friend Shared Function eyd(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function egu() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function eye(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function epo(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function eyf(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function eyg(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function epp(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function epq(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function egv() As Color
            Return Color.Black
        End Function

        Friend Shared Function eyh(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function egw() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function eyi(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function epr(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function eyj(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function eyk(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function egx() As Color
            Return Color.Red
        End Function

        Friend Shared Function egy() As Color
            Return Color.Black
        End Function

        Friend Shared Function egz() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function ept(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epu(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epv(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epw(value As Double) As Double
            Return Math.Log10(value)
        End Function

        ''' <summary>
        ''' Math.Abs on a Double never overflows, and NaN stays NaN.
        ''' </summary>
        Friend Shared Function epx(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function dxe(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function eha() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function epy(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function epz(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function eqa(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function eqb(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function eqc(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function dxf(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function evp(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function eqd(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function eqe(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function ehb() As Color
            Return Color.Black
        End Function

        Friend Shared Function eqf(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function eqg(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function dxg(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function evq(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function eqh(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function eqi(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function ehc() As Color
            Return Color.Black
        End Function

        Friend Shared Function eqj(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function eqk(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function dxh(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function evr(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function eql(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function eqm(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function ehd() As Color
            Return Color.Black
        End Function

        Friend Shared Function eqn(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function eqo(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function dxi(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function evs(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function bxk(target As Object) As Boolean
            Return CType(target, CheckBox).Checked
        End Function

        Friend Shared Function bxl(target As Object) As Integer
            Return CType(target, Control).Left
        End Function

        Friend Shared Function bxm(target As Object) As Integer
            Return CType(target, Control).Top
        End Function

        ''' <summary>
        ''' This overload and the next are told apart only by the enum type of value, so pass a
        ''' typed FormStartPosition or FormBorderStyle, not an integer. StartPosition has effect
        ''' only if set before the form is shown.
        ''' </summary>
        Friend Shared Sub Һ(target As Object, value As FormStartPosition)
            CType(target, Form).StartPosition = value
        End Sub

        Friend Shared Sub Һ(target As Object, value As FormBorderStyle)
            CType(target, Form).FormBorderStyle = value
        End Sub

        ''' <summary>
        ''' Shows target modally over owner and blocks until it closes. owner must implement
        ''' IWin32Window.
        ''' </summary>
        Friend Shared Function ctf(target As Object, owner As Object) As DialogResult
            Return CType(target, Form).ShowDialog(CType(owner, IWin32Window))
        End Function

        ''' <summary>
        ''' InStr is 1-based and returns 0 when search is not found or text is empty, while an empty
        ''' search returns 1. For example, InStr("abc", "c", Binary) gives 3. CompareMethod.Text
        ''' ignores case.
        ''' </summary>
        Friend Shared Function exl(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        Friend Shared Function exm(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        ''' <summary>
        ''' Mid is 1-based: Mid("abcdef", 2, 3) gives "bcd". A length past the end is cut short, a
        ''' start past the end gives "", and a start below 1 throws ArgumentException.
        ''' </summary>
        Friend Shared Function exe(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function evt(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Sub dxj(target As Object, value As String)
            CType(target, FileDialog).FileName = value
        End Sub

        Friend Shared Sub dxk(target As Object, value As String)
            CType(target, FileDialog).InitialDirectory = value
        End Sub

        ''' <summary>
        ''' Filter must be description and pattern pairs separated by "|", such as "Text
        ''' files|*.txt|All files|*.*". An odd number of parts throws ArgumentException.
        ''' </summary>
        Friend Shared Sub dxl(target As Object, value As String)
            CType(target, FileDialog).Filter = value
        End Sub

        ''' <summary>
        ''' FilterIndex is 1-based, so 1 selects the first pair in Filter.
        ''' </summary>
        Friend Shared Sub eeo(target As Object, value As Integer)
            CType(target, FileDialog).FilterIndex = value
        End Sub

        Friend Shared Sub dxm(target As Object, value As String)
            CType(target, FileDialog).Title = value
        End Sub

        ''' <summary>
        ''' When true, the process current directory is restored after the dialog closes, so later
        ''' relative paths still resolve as before.
        ''' </summary>
        Friend Shared Sub cls(target As Object, value As Boolean)
            CType(target, FileDialog).RestoreDirectory = value
        End Sub

        ''' <summary>
        ''' The cast is to SaveFileDialog, so an OpenFileDialog here throws InvalidCastException.
        ''' </summary>
        Friend Shared Sub clt(target As Object, value As Boolean)
            CType(target, SaveFileDialog).OverwritePrompt = value
        End Sub

        Friend Shared Sub clu(target As Object, value As Boolean)
            CType(target, FileDialog).CheckPathExists = value
        End Sub

        ''' <summary>
        ''' Returns OK or Cancel. After Cancel, FileName keeps its previous value, so check the
        ''' result before reading the name.
        ''' </summary>
        Friend Shared Function bxn(target As Object) As DialogResult
            Return CType(target, CommonDialog).ShowDialog()
        End Function

        Friend Shared Function bxo(target As Object) As String
            Return CType(target, FileDialog).FileName
        End Function

        ''' <summary>
        ''' File.Delete does not throw when the file is absent. It does throw when the directory in
        ''' the path does not exist, or when the file is read-only or in use.
        ''' </summary>
        Friend Shared Sub esl(path As String)
            System.IO.File.Delete(path)
        End Sub

        ''' <summary>
        ''' Sets the VB Err object from the exception so Err.Number and Err.Description reflect it.
        ''' Pair it with ClearProjectError once the error is handled, or later Err checks still see
        ''' it.
        ''' </summary>
        Friend Shared Sub bxp(ex As Object)
            ProjectData.SetProjectError(CType(ex, Exception))
        End Sub

        Friend Shared Function bxq(ex As Object) As String
            Return CType(ex, Exception).Message
        End Function

        Friend Shared Function ewz(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Function ewh(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' Resets the Err object filled by SetProjectError.
        ''' </summary>
        Friend Shared Sub ehe()
            ProjectData.ClearProjectError()
        End Sub

        ''' <summary>
        ''' Throws ArgumentException when name is not a known encoding. The result is typed Object,
        ''' so cast it to Encoding before use.
        ''' </summary>
        Friend Shared Function esm(name As String) As Object
            Return Encoding.GetEncoding(name)
        End Function

        ''' <summary>
        ''' WriteLine appends the writer's NewLine, CRLF by default, so each call yields exactly one
        ''' line.
        ''' </summary>
        Friend Shared Sub dxn(writer As Object, value As String)
            CType(writer, TextWriter).WriteLine(value)
        End Sub

        Friend Shared Sub dxo(writer As Object, value As String)
            CType(writer, TextWriter).WriteLine(value)
        End Sub

        Friend Shared Function evu(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function evv(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Sub dxp(writer As Object, value As String)
            CType(writer, TextWriter).WriteLine(value)
        End Sub

        ''' <summary>
        ''' Close flushes buffered text before closing the stream, and skipping it can leave the
        ''' file short. The cast accepts only a StreamWriter, so any other TextWriter throws
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub bxr(writer As Object)
            CType(writer, StreamWriter).Close()
        End Sub

        Friend Shared Function exa(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Function ewi(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub bxs(ex As Object)
            ProjectData.SetProjectError(CType(ex, Exception))
        End Sub

        Friend Shared Function bxt(ex As Object) As String
            Return CType(ex, Exception).Message
        End Function

        Friend Shared Function exb(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Function ewj(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub ehf()
            ProjectData.ClearProjectError()
        End Sub

        Friend Shared Function dxq(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function evw(first As String, second As String) As String
            Return first + second
        End Function

        ''' <summary>
        ''' StrComp returns -1, 0 or 1, so test against 0 for equality. Binary compares character
        ''' codes, so "B" sorts before "a". Text compares case-insensitively with the current
        ''' culture. Nothing compares equal to "".
        ''' </summary>
        Friend Shared Function euv(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evx(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function ewk(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Function ewl(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub dxr(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        Friend Shared Sub dxs(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        Friend Shared Sub dxt(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        Friend Shared Sub bxu(target As Object)
            CType(target, Control).Select()
        End Sub

        ''' <summary>
        ''' Focus returns False when target cannot take focus, for example while hidden or disabled.
        ''' </summary>
        Friend Shared Function bxv(target As Object) As Boolean
            Return CType(target, Control).Focus()
        End Function

        Friend Shared Function ewm(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' PerformClick raises Click only when the button can be selected, meaning visible and
        ''' enabled.
        ''' </summary>
        Friend Shared Sub bxw(target As Object)
            CType(target, Button).PerformClick()
        End Sub

        Friend Shared Sub bxx(target As Object)
            CType(target, Form).Close()
        End Sub

        ''' <summary>
        ''' With wrap, the move continues on the next row after the last column of a row.
        ''' </summary>
        Friend Shared Function ehg() As Object
            Return SpreadActions.MoveToNextColumnWrap
        End Function

        Friend Shared Function bxy(value As Object) As Object
            Return value
        End Function

        Friend Shared Function ehh() As Object
            Return SpreadActions.MoveToPreviousColumnWrap
        End Function

        Friend Shared Function bxz(value As Object) As Object
            Return value
        End Function

        Friend Shared Function ehi() As Object
            Return SpreadActions.MoveToNextColumnWrap
        End Function

        Friend Shared Function bya(value As Object) As Object
            Return value
        End Function

        Friend Shared Function ehj() As Object
            Return SpreadActions.MoveToPreviousColumnWrap
        End Function

        Friend Shared Function byb(value As Object) As Object
            Return value
        End Function

        ''' <summary>
        ''' Pastes cell values only, not formatting.
        ''' </summary>
        Friend Shared Function ehk() As Object
            Return SpreadActions.ClipboardPasteValues
        End Function

        Friend Shared Function byc(value As Object) As Object
            Return value
        End Function

        Friend Shared Function euw(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function eux(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function euy(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function exn(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        Friend Shared Function exo(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        ''' <summary>
        ''' Trim returns "" for Nothing and strips only leading and trailing spaces, not tabs or
        ''' line breaks.
        ''' </summary>
        Friend Shared Function esn(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function exf(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function eso(text As String) As String
            Return Trim(text)
        End Function

        ''' <summary>
        ''' Returns everything from start onward, 1-based: Mid("abcdef", 4) gives "def".
        ''' </summary>
        Friend Shared Function exs(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function esp(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function exg(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function esq(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function ext(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function esr(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function exh(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ess(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function exu(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function est(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function exi(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function esu(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function exv(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function esv(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function euz(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function ewn(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Function ewo(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' Must run on an STA thread. The data is placed without the copy flag, so it is not kept
        ''' on the clipboard after the application exits. It can throw ExternalException while
        ''' another process holds the clipboard.
        ''' </summary>
        Friend Shared Sub byd(data As Object)
            Clipboard.SetDataObject(data)
        End Sub

        ''' <summary>
        ''' Removes all clipboard content, including content placed by other applications.
        ''' </summary>
        Friend Shared Sub ehl()
            Clipboard.Clear()
        End Sub

        ''' <summary>
        ''' Blocks the calling thread for the whole interval. On the UI thread the form neither
        ''' repaints nor handles input until this returns.
        ''' </summary>
        Friend Shared Sub etv(milliseconds As Integer)
            Threading.Thread.Sleep(milliseconds)
        End Sub

        ''' <summary>
        ''' Same clipboard rules as above: STA thread only, and the content is not kept after exit.
        ''' </summary>
        Friend Shared Sub bye(data As Object)
            Clipboard.SetDataObject(data)
        End Sub

        Friend Shared Sub ehm()
            Clipboard.Clear()
        End Sub

        ''' <summary>
        ''' Blocks the calling thread for the whole interval, like the sleep above.
        ''' </summary>
        Friend Shared Sub etw(milliseconds As Integer)
            Threading.Thread.Sleep(milliseconds)
        End Sub

        ''' <summary>
        ''' The member is looked up by name at run time, so a renamed or misspelt member only fails
        ''' with a MissingMemberException when this line runs. When type is Nothing the runtime type
        ''' of instance is used. copyBack marks which ByRef arguments are written back into the
        ''' arguments array after the call.
        ''' </summary>
        Friend Shared Function eta(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function byf(value As Object) As String
            Return CStr(value)
        End Function

        ''' <summary>
        ''' Same late-bound lookup as above, so errors surface only at run time.
        ''' </summary>
        Friend Shared Function etb(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function byg(value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function eva(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evb(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evc(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evd(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        ''' <summary>
        ''' SelectedTab is Nothing when the control has no pages, and reading Text from it then
        ''' throws NullReferenceException.
        ''' </summary>
        Friend Shared Function byh(target As Object) As Object
            Return CType(target, TabControl).SelectedTab
        End Function

        Friend Shared Function byi(target As Object) As String
            Return CType(target, TabPage).Text
        End Function

        Friend Shared Function eve(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evf(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evg(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evh(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        ''' <summary>
        ''' Same late-bound lookup, so a wrong member name fails only when called.
        ''' </summary>
        Friend Shared Function etc(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function etd(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function byj(value As Object) As String
            Return CStr(value)
        End Function

        ''' <summary>
        ''' Same late-bound lookup, so a wrong member name fails only when called.
        ''' </summary>
        Friend Shared Function ete(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        ''' <summary>
        ''' CInt also rounds halves to even (2.5 gives 2) and throws OverflowException outside the
        ''' Integer range. A String value is parsed with the current culture.
        ''' </summary>
        Friend Shared Function byk(value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function evi(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evj(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evk(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function evl(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        ''' <summary>
        ''' SelectedIndex is -1 when no page is selected.
        ''' </summary>
        Friend Shared Function byl(target As Object) As Integer
            Return CType(target, TabControl).SelectedIndex
        End Function

        ''' <summary>
        ''' This is the index of the header being drawn, not the selected one. Comparing it with
        ''' SelectedIndex tells the selected header apart from the others.
        ''' </summary>
        Friend Shared Function bym(args As Object) As Integer
            Return CType(args, DrawItemEventArgs).Index
        End Function

        Friend Shared Function ehn() As Color
            Return Color.DarkBlue
        End Function

        Friend Shared Function eho() As Color
            Return Color.WhiteSmoke
        End Function

        Friend Shared Function ehp() As Color
            Return SystemColors.Control
        End Function

        Friend Shared Function ehq() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' This Graphics belongs to the paint event and is valid only while the DrawItem handler
        ''' runs, so it must not be kept.
        ''' </summary>
        Friend Shared Function byn(args As Object) As Object
            Return CType(args, DrawItemEventArgs).Graphics
        End Function

        Friend Shared Function byo(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        ''' <summary>
        ''' brush must be a Brush or the cast throws InvalidCastException.
        ''' </summary>
        Friend Shared Sub Һ(graphics As Object, brush As Object, rect As Rectangle)
            CType(graphics, Graphics).FillRectangle(CType(brush, Brush), rect)
        End Sub

        Friend Shared Function byp(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        Friend Shared Function byr(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        Friend Shared Function byt(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        Friend Shared Function byv(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        ''' <summary>
        ''' Alignment sets only horizontal placement; vertical placement comes from LineAlignment.
        ''' </summary>
        Friend Shared Sub Һ(format As Object, value As StringAlignment)
            CType(format, StringFormat).Alignment = value
        End Sub

        Friend Shared Function byx(args As Object) As Object
            Return CType(args, DrawItemEventArgs).Graphics
        End Function

        Friend Shared Function byy(target As Object) As Object
            Return CType(target, TabControl).TabPages
        End Function

        Friend Shared Function byz(args As Object) As Integer
            Return CType(args, DrawItemEventArgs).Index
        End Function

        ''' <summary>
        ''' Throws ArgumentOutOfRangeException when index is outside the page collection.
        ''' </summary>
        Friend Shared Function eep(collection As Object, index As Integer) As Object
            Return CType(collection, TabControl.TabPageCollection).Item(index)
        End Function

        Friend Shared Function bza(target As Object) As String
            Return CType(target, TabPage).Text
        End Function

        Friend Shared Function bzb(target As Object) As Object
            Return CType(target, Control).Font
        End Function

        ''' <summary>
        ''' Text is laid out inside layout and wrapped or clipped to it. With StringAlignment.Center
        ''' it is centred horizontally in those bounds.
        ''' </summary>
        Friend Shared Sub Һ(graphics As Object, text As String, font As Object, brush As Object, layout As RectangleF, format As Object)
            CType(graphics, Graphics).DrawString(text, CType(font, Font), CType(brush, Brush), layout, CType(format, StringFormat))
        End Sub

        Friend Shared Function bzc(target As Object) As Boolean
            Return CType(target, RadioButton).Checked
        End Function

        ''' <summary>
        ''' The index of the page being selected or left, which can differ from SelectedIndex during
        ''' the event.
        ''' </summary>
        Friend Shared Function bzd(args As Object) As Integer
            Return CType(args, TabControlCancelEventArgs).TabPageIndex
        End Function

        Friend Shared Function ewp(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' In a Selecting or Deselecting handler, setting Cancel to True keeps the current tab
        ''' selected.
        ''' </summary>
        Friend Shared Sub clv(args As Object, value As Boolean)
            CType(args, ComponentModel.CancelEventArgs).Cancel = value
        End Sub

        Friend Shared Function bze(target As Object) As String
            Return CType(target, TextBox).Text
        End Function

        Friend Shared Function esw(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function evm(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function bzf(args As Object) As Integer
            Return CType(args, TabControlCancelEventArgs).TabPageIndex
        End Function

        Friend Shared Function ewq(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub clw(args As Object, value As Boolean)
            CType(args, ComponentModel.CancelEventArgs).Cancel = value
        End Sub

        ''' <summary>
        ''' Call MoveNext before the first Current. Current is undefined once MoveNext returns
        ''' False, and the enumerator should be disposed when done.
        ''' </summary>
        Friend Shared Function bzg(controls As Object) As Object
            Return CType(controls, Control.ControlCollection).GetEnumerator()
        End Function

        Friend Shared Function bzh(enumerator As Object) As Object
            Return CType(enumerator, IEnumerator).Current
        End Function

        ''' <summary>
        ''' Each AddHandler adds one more subscription, so attaching the same handler twice runs it
        ''' twice per event.
        ''' </summary>
        Friend Shared Sub ctg(target As Object, handler As Object)
            AddHandler CType(target, Control).Enter, CType(handler, EventHandler)
        End Sub

        Friend Shared Sub cth(target As Object, handler As Object)
            AddHandler CType(target, Control).TextChanged, CType(handler, EventHandler)
        End Sub

        Friend Shared Sub cti(target As Object, handler As Object)
            AddHandler CType(target, RadioButton).CheckedChanged, CType(handler, EventHandler)
        End Sub

        Friend Shared Sub ctj(target As Object, handler As Object)
            AddHandler CType(target, CheckBox).CheckedChanged, CType(handler, EventHandler)
        End Sub

        Friend Shared Function bzi(enumerator As Object) As Boolean
            Return CType(enumerator, IEnumerator).MoveNext()
        End Function

        Friend Shared Sub bzj(target As Object)
            CType(target, IDisposable).Dispose()
        End Sub

        ''' <summary>
        ''' The selection shows only while the box has focus, unless HideSelection is False.
        ''' </summary>
        Friend Shared Sub bzk(target As Object)
            CType(target, TextBoxBase).SelectAll()
        End Sub

        ''' <summary>
        ''' KeyCode carries the key without modifiers, so Ctrl+V gives KeyCode V with Control True;
        ''' test Control and Shift separately.
        ''' </summary>
        Friend Shared Function bzl(args As Object) As Keys
            Return CType(args, KeyEventArgs).KeyCode
        End Function

        Friend Shared Function bzm(args As Object) As Boolean
            Return CType(args, KeyEventArgs).Control
        End Function

        ''' <summary>
        ''' ActiveControl is Nothing when nothing in the container is active, and it may be a nested
        ''' container rather than the innermost focused control.
        ''' </summary>
        Friend Shared Function bzn(container As Object) As Object
            Return CType(container, ContainerControl).ActiveControl
        End Function

        Friend Shared Function bzo(args As Object) As Boolean
            Return CType(args, KeyEventArgs).Shift
        End Function

        ''' <summary>
        ''' Moves from control to the next control in tab order when forward is True, or the
        ''' previous one otherwise. tabStopOnly skips controls with TabStop False, nested includes
        ''' child controls, and wrap restarts at the ends. Returns False when no control was
        ''' activated.
        ''' </summary>
        Friend Shared Function Һ(container As Object, control As Object, forward As Boolean, tabStopOnly As Boolean, nested As Boolean, wrap As Boolean) As Boolean
            Return CType(container, Control).SelectNextControl(CType(control, Control), forward, tabStopOnly, nested, wrap)
        End Function

    End Class

End Class
