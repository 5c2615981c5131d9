' Gives the form's code one shared member for each framework or runtime operation it needs:
' control properties, message boxes, dialogs, math, Visual Basic string functions, clipboard, late
' binding, tab drawing and keyboard navigation. Most members take Object parameters and cast them
' to the concrete type they need before making a single call or property access. A wrong argument
' type therefore fails with InvalidCastException at the cast, not at compile time. No member keeps
' state. The only call order comes from the wrapped APIs, such as MoveNext before GetCurrent, or
' SetProjectError followed later by ClearProjectError. Numbered members with identical bodies can
' be used interchangeably.
Imports System.Text
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.CompilerServices
Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class FormProxies
        ''' <summary>
        ''' The cast is to Control, so labels, text boxes, buttons and forms are all accepted. A
        ''' Nothing target passes the cast but raises NullReferenceException on the assignment.
        ''' </summary>
        Friend Shared Sub SetForeColor1(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        ''' <summary>
        ''' The cast needs a Label or a subclass of it. Passing a TextBox throws
        ''' InvalidCastException even though both expose Text, so text boxes have their own
        ''' SetTextBoxText members.
        ''' </summary>
        Friend Shared Sub SetLabelText1(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Uses the Visual Basic Format function, which accepts named styles or custom patterns and
        ''' applies the current culture. For example, Format(3.14159, "0.00") gives "3.14" where the
        ''' decimal separator is a period.
        ''' </summary>
        Friend Shared Function FormatText1(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        ''' <summary>
        ''' CStr on a Double uses the current culture, so the decimal separator in the result can
        ''' differ between machines.
        ''' </summary>
        Friend Shared Function ToText1(value As Double) As String
            Return CStr(value)
        End Function

        ''' <summary>
        ''' With String operands, + concatenates and never adds numerically, and a Nothing part
        ''' counts as empty. For example, Concat1("a", Nothing, "c") returns "ac".
        ''' </summary>
        Friend Shared Function Concat1(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        ''' <summary>
        ''' Setting Text raises the box's TextChanged event, so any handler attached through
        ''' AddTextChanged runs inside this call.
        ''' </summary>
        Friend Shared Sub SetTextBoxText1(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function GetBlack1() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' Same body as SetForeColor1; the same Control cast and Nothing behaviour apply.
        ''' </summary>
        Friend Shared Sub SetForeColor2(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLabelText2(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Returns the fixed named color, which does not follow the Windows theme, unlike
        ''' GetControlColor.
        ''' </summary>
        Friend Shared Function GetRed1() As Color
            Return Color.Red
        End Function

        Friend Shared Sub SetForeColor3(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLabelText3(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Same as SetTextBoxText1, including the TextChanged event it raises.
        ''' </summary>
        Friend Shared Sub SetTextBoxText2(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function GetBlack2() As Color
            Return Color.Black
        End Function

        Friend Shared Sub SetForeColor4(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLabelText4(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Same as FormatText1; the style string is read by the Visual Basic Format function, not
        ''' by String.Format, so "{0}" placeholders are not expanded.
        ''' </summary>
        Friend Shared Function FormatText2(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function ToText2(value As Double) As String
            Return CStr(value)
        End Function

        Friend Shared Function Concat2(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        ''' <summary>
        ''' Assigning the Text a box already holds still goes through the Text property setter.
        ''' </summary>
        Friend Shared Sub SetTextBoxText3(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function GetBlack3() As Color
            Return Color.Black
        End Function

        Friend Shared Sub SetForeColor5(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLabelText5(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Function GetRed2() As Color
            Return Color.Red
        End Function

        Friend Shared Sub SetForeColor6(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLabelText6(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub SetTextBoxText4(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Function GetBlack4() As Color
            Return Color.Black
        End Function

        Friend Shared Sub SetForeColor7(target As Object, value As Color)
            CType(target, Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLabelText7(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' Disabling a container also disables its children. A disabled control cannot take focus,
        ''' so FocusControl then returns False.
        ''' </summary>
        Friend Shared Sub SetEnabled1(target As Object, value As Boolean)
            CType(target, Control).Enabled = value
        End Sub

        Friend Shared Sub SetEnabled2(target As Object, value As Boolean)
            CType(target, Control).Enabled = value
        End Sub

        Friend Shared Sub SetTextBoxText5(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub SetTextBoxText6(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub SetTextBoxText7(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub SetTextBoxText8(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Copy of SetTextBoxText1; the cast rejects a RichTextBox, which is not a TextBox
        ''' subclass.
        ''' </summary>
        Friend Shared Sub SetTextBoxText9(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        Friend Shared Sub SetTextBoxText10(target As Object, value As String)
            CType(target, TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Copy of SetLabelText1; LinkLabel derives from Label and is accepted by the cast.
        ''' </summary>
        Friend Shared Sub SetLabelText8(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelText9(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelText10(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        Friend Shared Sub SetLabelText11(target As Object, value As String)
            CType(target, Label).Text = value
        End Sub

        ''' <summary>
        ''' MsgBox shows a modal box and blocks until the user closes it. The MsgBoxResult names the
        ''' button pressed, for example MsgBoxResult.Yes when buttons include MsgBoxStyle.YesNo and
        ''' the user picks Yes.
        ''' </summary>
        Friend Shared Function ShowMessage1(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' SelectTab with a String looks the page up by its Name property, not by the caption in
        ''' its Text, so tabPageName must match the page's control name.
        ''' </summary>
        Friend Shared Sub SelectTab1(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        ''' <summary>
        ''' Select activates the control but returns nothing, so unlike FocusControl the caller
        ''' cannot tell whether it worked.
        ''' </summary>
        Friend Shared Sub SelectControl1(target As Object)
            CType(target, Control).Select()
        End Sub

        Friend Shared Function GetDefaultCursor() As Object
            Return Cursors.Default
        End Function

        ''' <summary>
        ''' value must be a Cursor; the Object-typed Cursors.Default from GetDefaultCursor fits here.
        ''' </summary>
        Friend Shared Sub SetCursor(target As Object, value As Object)
            CType(target, Control).Cursor = CType(value, Cursor)
        End Sub

        ''' <summary>
        ''' Math.Log10 does not throw. Log10Value1(1000) is 3, Log10Value1(0) is negative infinity
        ''' and a negative input gives NaN, so callers must screen such values before further
        ''' arithmetic or display.
        ''' </summary>
        Friend Shared Function Log10Value1(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value2(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value3(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value4(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value5(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value6(value As Double) As Double
            Return Math.Log10(value)
        End Function

        ''' <summary>
        ''' Math.Round without a digit count rounds halves to the even neighbour. So 2.5 becomes 2
        ''' and 3.5 becomes 4, while 2.6 becomes 3; exact halves therefore do not always round up.
        ''' </summary>
        Friend Shared Function Round1(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round2(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round3(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round4(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function GetBlack5() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' Pow1(10, 2) is 100 and Pow1(10, 0.5) is about 3.1623. For positive x, Pow1(10,
        ''' Log10Value1(x)) returns x within floating-point error. A negative number with a
        ''' fractional power gives NaN.
        ''' </summary>
        Friend Shared Function Pow1(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        ''' <summary>
        ''' Fixed named color, the same on every theme.
        ''' </summary>
        Friend Shared Function GetLightGray1() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function Pow2(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        ''' <summary>
        ''' Same as Log10Value1: zero gives negative infinity and a negative input gives NaN, with
        ''' no exception.
        ''' </summary>
        Friend Shared Function Log10Value7(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Pow3(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function Pow4(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        ''' <summary>
        ''' Same half-to-even rounding as Round1, so 0.5 rounds to 0 and 1.5 to 2.
        ''' </summary>
        Friend Shared Function Round5(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round6(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function GetBlack6() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' Same as Pow1; Pow5(x, 0) is 1 for every x, including 0 and NaN.
        ''' </summary>
        Friend Shared Function Pow5(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function GetLightGray2() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function Pow6(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function Log10Value8(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Pow7(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function Pow8(number As Double, power As Double) As Double
            Return Math.Pow(number, power)
        End Function

        Friend Shared Function GetRed3() As Color
            Return Color.Red
        End Function

        Friend Shared Function GetBlack7() As Color
            Return Color.Black
        End Function

        Friend Shared Function GetLightGray3() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function Log10Value9(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value10(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value11(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value12(value As Double) As Double
            Return Math.Log10(value)
        End Function

        ''' <summary>
        ''' Math.Abs on a Double never throws. Abs1(-2.5) is 2.5, and NaN stays NaN.
        ''' </summary>
        Friend Shared Function Abs1(value As Double) As Double
            Return Math.Abs(value)
        End Function

        ''' <summary>
        ''' Same as FormatText1; an Object expression lets numbers and dates share one formatter.
        ''' </summary>
        Friend Shared Function FormatText3(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function GetLightGray4() As Color
            Return Color.LightGray
        End Function

        Friend Shared Function Log10Value13(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value14(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value15(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Log10Value16(value As Double) As Double
            Return Math.Log10(value)
        End Function

        Friend Shared Function Abs2(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function FormatText4(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        ''' <summary>
        ''' Two-part form of Concat1, with the same Nothing-as-empty behaviour.
        ''' </summary>
        Friend Shared Function Concat3(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function Round7(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round8(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function GetBlack8() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' Same as Abs1; negative infinity becomes positive infinity.
        ''' </summary>
        Friend Shared Function Abs3(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function Abs4(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function FormatText5(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function Concat4(first As String, second As String) As String
            Return first + second
        End Function

        ''' <summary>
        ''' Same as Round1; -2.5 rounds to -2, because half-to-even also applies to negative values.
        ''' </summary>
        Friend Shared Function Round9(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round10(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function GetBlack9() As Color
            Return Color.Black
        End Function

        Friend Shared Function Abs5(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function Abs6(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function FormatText6(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function Concat5(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function Round11(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Round12(value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function GetBlack10() As Color
            Return Color.Black
        End Function

        Friend Shared Function Abs7(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function Abs8(value As Double) As Double
            Return Math.Abs(value)
        End Function

        Friend Shared Function FormatText7(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        ''' <summary>
        ''' Two-part string join; the String parameter types rule out numeric addition.
        ''' </summary>
        Friend Shared Function Concat6(first As String, second As String) As String
            Return first + second
        End Function

        ''' <summary>
        ''' A three-state box in the Indeterminate state also reads True here, because Checked is
        ''' False only when the state is Unchecked.
        ''' </summary>
        Friend Shared Function GetCheckBoxChecked(target As Object) As Boolean
            Return CType(target, CheckBox).Checked
        End Function

        ''' <summary>
        ''' Left is relative to the parent's client area, or to the screen for a top-level form.
        ''' </summary>
        Friend Shared Function GetLeft(target As Object) As Integer
            Return CType(target, Control).Left
        End Function

        Friend Shared Function GetTop(target As Object) As Integer
            Return CType(target, Control).Top
        End Function

        ''' <summary>
        ''' StartPosition is read when the form is first shown, so it must be set before
        ''' ShowFormDialog for it to apply.
        ''' </summary>
        Friend Shared Sub SetStartPosition(target As Object, value As FormStartPosition)
            CType(target, Form).StartPosition = value
        End Sub

        ''' <summary>
        ''' Like StartPosition, best set before ShowFormDialog so the dialog opens with the intended
        ''' frame.
        ''' </summary>
        Friend Shared Sub SetFormBorderStyle(target As Object, value As FormBorderStyle)
            CType(target, Form).FormBorderStyle = value
        End Sub

        ''' <summary>
        ''' ShowDialog blocks until the dialog closes and keeps it above the owner; any Form or
        ''' Control works as owner, since they implement IWin32Window. The result is whatever
        ''' DialogResult the dialog set, for example Cancel when it is closed from its title bar.
        ''' </summary>
        Friend Shared Function ShowFormDialog(target As Object, owner As Object) As DialogResult
            Return CType(target, Form).ShowDialog(CType(owner, IWin32Window))
        End Function

        ''' <summary>
        ''' InStr is 1-based and returns 0 when search is absent. For example, FindText1("abc", "c",
        ''' CompareMethod.Binary) is 3 and FindText1("abc", "x", CompareMethod.Binary) is 0.
        ''' CompareMethod.Text ignores case, so "C" would also give 3.
        ''' </summary>
        Friend Shared Function FindText1(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        Friend Shared Function FindText2(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        ''' <summary>
        ''' Mid uses a 1-based start, and a length that runs past the end just stops there, so
        ''' MidText1("abcdef", 5, 10) is "ef". A start beyond the end gives an empty string. A start
        ''' below 1 or a negative length throws ArgumentException.
        ''' </summary>
        Friend Shared Function MidText1(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Concat7(first As String, second As String) As String
            Return first + second
        End Function

        ''' <summary>
        ''' FileDialog settings take effect only if set before ShowFileDialog. After the dialog
        ''' returns OK, the same property holds the user's chosen path.
        ''' </summary>
        Friend Shared Sub SetFileName(target As Object, value As String)
            CType(target, FileDialog).FileName = value
        End Sub

        Friend Shared Sub SetInitialDirectory(target As Object, value As String)
            CType(target, FileDialog).InitialDirectory = value
        End Sub

        ''' <summary>
        ''' The filter must be description and pattern pairs separated by "|", such as
        ''' "Text|*.txt|All|*.*". A malformed string throws ArgumentException.
        ''' </summary>
        Friend Shared Sub SetFilter(target As Object, value As String)
            CType(target, FileDialog).Filter = value
        End Sub

        ''' <summary>
        ''' FilterIndex is 1-based. In the two-pair filter above, 2 preselects the second pair.
        ''' </summary>
        Friend Shared Sub SetFilterIndex(target As Object, value As Integer)
            CType(target, FileDialog).FilterIndex = value
        End Sub

        Friend Shared Sub SetTitle(target As Object, value As String)
            CType(target, FileDialog).Title = value
        End Sub

        ''' <summary>
        ''' When True, the dialog restores the process's current directory after it closes, so
        ''' relative paths used later still resolve as before.
        ''' </summary>
        Friend Shared Sub SetRestoreDirectory(target As Object, value As Boolean)
            CType(target, FileDialog).RestoreDirectory = value
        End Sub

        ''' <summary>
        ''' The cast is to SaveFileDialog, not FileDialog, so passing an OpenFileDialog here throws
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetOverwritePrompt(target As Object, value As Boolean)
            CType(target, SaveFileDialog).OverwritePrompt = value
        End Sub

        ''' <summary>
        ''' When True, the dialog warns the user and stays open if a typed path's folder does not
        ''' exist.
        ''' </summary>
        Friend Shared Sub SetCheckPathExists(target As Object, value As Boolean)
            CType(target, FileDialog).CheckPathExists = value
        End Sub

        ''' <summary>
        ''' The cast accepts any CommonDialog. For file dialogs, OK means GetFileName now returns
        ''' the chosen path, and Cancel leaves FileName as it was.
        ''' </summary>
        Friend Shared Function ShowFileDialog(target As Object) As DialogResult
            Return CType(target, CommonDialog).ShowDialog()
        End Function

        Friend Shared Function GetFileName(target As Object) As String
            Return CType(target, FileDialog).FileName
        End Function

        ''' <summary>
        ''' File.Delete does nothing when the file is absent. It throws DirectoryNotFoundException
        ''' when the folder part is missing, and IOException when the file is open elsewhere.
        ''' </summary>
        Friend Shared Sub DeleteFile(path As String)
            System.IO.File.Delete(path)
        End Sub

        ''' <summary>
        ''' Stores the exception in the Visual Basic Err object, so Err.Number and Err.Description
        ''' describe it until ClearProjectError1 or ClearProjectError2 runs. Without that clear, Err
        ''' keeps reporting the old error.
        ''' </summary>
        Friend Shared Sub SetProjectError1(ex As Object)
            ProjectData.SetProjectError(CType(ex, Exception))
        End Sub

        ''' <summary>
        ''' Returns only the Message text; the exception type and stack trace are not included.
        ''' </summary>
        Friend Shared Function GetMessage1(ex As Object) As String
            Return CType(ex, Exception).Message
        End Function

        Friend Shared Function Concat8(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Function ShowMessage2(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub ClearProjectError1()
            ProjectData.ClearProjectError()
        End Sub

        ''' <summary>
        ''' Encoding.GetEncoding looks up an encoding by name, such as "utf-8", and throws
        ''' ArgumentException for an unknown name. The result is typed Object, so the caller must
        ''' cast it back to Encoding.
        ''' </summary>
        Friend Shared Function GetEncoding(name As String) As Object
            Return Encoding.GetEncoding(name)
        End Function

        ''' <summary>
        ''' WriteLine writes value followed by the writer's NewLine; a Nothing value writes only the
        ''' line end.
        ''' </summary>
        Friend Shared Sub WriteLine1(writer As Object, value As String)
            CType(writer, TextWriter).WriteLine(value)
        End Sub

        Friend Shared Sub WriteLine2(writer As Object, value As String)
            CType(writer, TextWriter).WriteLine(value)
        End Sub

        Friend Shared Function Concat9(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function Concat10(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Sub WriteLine3(writer As Object, value As String)
            CType(writer, TextWriter).WriteLine(value)
        End Sub

        ''' <summary>
        ''' The cast is to StreamWriter, which is narrower than the TextWriter used by the WriteLine
        ''' members. Close flushes buffered text and releases the file; writing through the writer
        ''' afterwards raises ObjectDisposedException.
        ''' </summary>
        Friend Shared Sub CloseWriter(writer As Object)
            CType(writer, StreamWriter).Close()
        End Sub

        Friend Shared Function Concat11(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Function ShowMessage3(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub SetProjectError2(ex As Object)
            ProjectData.SetProjectError(CType(ex, Exception))
        End Sub

        Friend Shared Function GetMessage2(ex As Object) As String
            Return CType(ex, Exception).Message
        End Function

        Friend Shared Function Concat12(first As String, second As String, third As String) As String
            Return first + second + third
        End Function

        Friend Shared Function ShowMessage4(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub ClearProjectError2()
            ProjectData.ClearProjectError()
        End Sub

        Friend Shared Function FormatText8(expression As Object, style As String) As String
            Return Format(expression, style)
        End Function

        Friend Shared Function Concat13(first As String, second As String) As String
            Return first + second
        End Function

        ''' <summary>
        ''' StrComp returns -1, 0 or 1. With textCompare True, case is ignored, so
        ''' CompareText1("ABC", "abc", True) is 0. With False the comparison is binary and gives -1,
        ''' because "A" (65) sorts before "a" (97).
        ''' </summary>
        Friend Shared Function CompareText1(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function Concat14(first As String, second As String) As String
            Return first + second
        End Function

        Friend Shared Function ShowMessage5(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Function ShowMessage6(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' Same name-based lookup as SelectTab1; selecting a page raises the control's Selecting
        ''' and Deselecting events, where a handler can cancel the change.
        ''' </summary>
        Friend Shared Sub SelectTab2(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        Friend Shared Sub SelectTab3(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        Friend Shared Sub SelectTab4(target As Object, tabPageName As String)
            CType(target, TabControl).SelectTab(tabPageName)
        End Sub

        Friend Shared Sub SelectControl2(target As Object)
            CType(target, Control).Select()
        End Sub

        ''' <summary>
        ''' Focus returns False when the control cannot take focus, such as when it is disabled or
        ''' hidden, which lets callers react unlike SelectControl2.
        ''' </summary>
        Friend Shared Function FocusControl(target As Object) As Boolean
            Return CType(target, Control).Focus()
        End Function

        Friend Shared Function ShowMessage7(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' PerformClick runs the button's Click handlers synchronously, as a user click would. It
        ''' does nothing when the button cannot be selected, for example when it is disabled.
        ''' </summary>
        Friend Shared Sub PerformClick(target As Object)
            CType(target, Button).PerformClick()
        End Sub

        ''' <summary>
        ''' Close raises FormClosing first, where a handler may cancel. On a modal dialog it ends
        ''' the pending ShowDialog call.
        ''' </summary>
        Friend Shared Sub CloseForm(target As Object)
            CType(target, Form).Close()
        End Sub

        ''' <summary>
        ''' The FarPoint Spread action object is returned as Object, so callers hold it without
        ''' naming the Spread type.
        ''' </summary>
        Friend Shared Function GetMoveToNextColumnWrap1() As Object
            Return SpreadActions.MoveToNextColumnWrap
        End Function

        ''' <summary>
        ''' Returns its argument unchanged; for a reference type it is the same instance, so any
        ''' conversion must happen at the call site.
        ''' </summary>
        Friend Shared Function PassValue1(value As Object) As Object
            Return value
        End Function

        Friend Shared Function GetMoveToPreviousColumnWrap1() As Object
            Return SpreadActions.MoveToPreviousColumnWrap
        End Function

        Friend Shared Function PassValue2(value As Object) As Object
            Return value
        End Function

        Friend Shared Function GetMoveToNextColumnWrap2() As Object
            Return SpreadActions.MoveToNextColumnWrap
        End Function

        Friend Shared Function PassValue3(value As Object) As Object
            Return value
        End Function

        Friend Shared Function GetMoveToPreviousColumnWrap2() As Object
            Return SpreadActions.MoveToPreviousColumnWrap
        End Function

        Friend Shared Function PassValue4(value As Object) As Object
            Return value
        End Function

        ''' <summary>
        ''' Same pattern as GetMoveToNextColumnWrap1, for the Spread paste-values action.
        ''' </summary>
        Friend Shared Function GetClipboardPasteValues() As Object
            Return SpreadActions.ClipboardPasteValues
        End Function

        Friend Shared Function PassValue5(value As Object) As Object
            Return value
        End Function

        ''' <summary>
        ''' Same contract as CompareText1. Zero means equal, so callers test for 0, not for True.
        ''' </summary>
        Friend Shared Function CompareText2(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText3(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText4(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function FindText3(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        Friend Shared Function FindText4(text As String, search As String, compare As CompareMethod) As Integer
            Return InStr(text, search, compare)
        End Function

        Friend Shared Function TrimText1(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function MidText2(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function TrimText2(text As String) As String
            Return Trim(text)
        End Function

        ''' <summary>
        ''' Without a length, Mid returns everything from start to the end, so MidText3("key=value",
        ''' 5) is "value".
        ''' </summary>
        Friend Shared Function MidText3(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        ''' <summary>
        ''' Visual Basic Trim removes leading and trailing spaces only, not tabs or line breaks; a
        ''' Nothing text gives an empty string.
        ''' </summary>
        Friend Shared Function TrimText3(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function MidText4(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function TrimText4(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function MidText5(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function TrimText5(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function MidText6(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function TrimText6(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function MidText7(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function TrimText7(text As String) As String
            Return Trim(text)
        End Function

        ''' <summary>
        ''' Same as MidText1; a start of 0 throws ArgumentException, because positions begin at 1.
        ''' </summary>
        Friend Shared Function MidText8(text As String, start As Integer, length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function TrimText8(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function MidText9(text As String, start As Integer) As String
            Return Mid(text, start)
        End Function

        Friend Shared Function TrimText9(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function CompareText5(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function ShowMessage8(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Function ShowMessage9(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' SetDataObject without the copy flag keeps the data only while this application runs. It
        ''' must be called on an STA thread, and throws ExternalException when another process holds
        ''' the clipboard.
        ''' </summary>
        Friend Shared Sub SetClipboardData1(data As Object)
            Clipboard.SetDataObject(data)
        End Sub

        ''' <summary>
        ''' Clear empties the clipboard for every application, not just this one, under the same
        ''' thread and locking rules as SetDataObject.
        ''' </summary>
        Friend Shared Sub ClearClipboard1()
            Clipboard.Clear()
        End Sub

        ''' <summary>
        ''' Sleep blocks the calling thread; on the UI thread the form stops repainting and
        ''' responding for that many milliseconds.
        ''' </summary>
        Friend Shared Sub Sleep1(milliseconds As Integer)
            Threading.Thread.Sleep(milliseconds)
        End Sub

        Friend Shared Sub SetClipboardData2(data As Object)
            Clipboard.SetDataObject(data)
        End Sub

        Friend Shared Sub ClearClipboard2()
            Clipboard.Clear()
        End Sub

        Friend Shared Sub Sleep2(milliseconds As Integer)
            Threading.Thread.Sleep(milliseconds)
        End Sub

        ''' <summary>
        ''' LateGet finds memberName at run time on instance, or on type when instance is Nothing,
        ''' so shared members can be read. A missing member throws MissingMemberException. After the
        ''' call, True entries in copyBack mark arguments bound to ByRef parameters whose new values
        ''' the caller should copy back.
        ''' </summary>
        Friend Shared Function LateGet1(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        ''' <summary>
        ''' CStr on an Object returns Nothing for Nothing, "True" or "False" for a Boolean, and the
        ''' number's text for numeric values.
        ''' </summary>
        Friend Shared Function ToText3(value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function LateGet2(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function ToText4(value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function CompareText6(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText7(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText8(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText9(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        ''' <summary>
        ''' SelectedTab is Nothing when the control has no pages.
        ''' </summary>
        Friend Shared Function GetSelectedTab(target As Object) As Object
            Return CType(target, TabControl).SelectedTab
        End Function

        ''' <summary>
        ''' Text is the caption shown on the tab header, which is separate from the Name that
        ''' SelectTab1 matches.
        ''' </summary>
        Friend Shared Function GetTabPageText1(target As Object) As String
            Return CType(target, TabPage).Text
        End Function

        Friend Shared Function CompareText10(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText11(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText12(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText13(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        ''' <summary>
        ''' Same late-bound read as LateGet1; members are matched by name at run time, so renaming a
        ''' member breaks the call only when it runs.
        ''' </summary>
        Friend Shared Function LateGet3(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function LateGet4(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        Friend Shared Function ToText5(value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function LateGet5(instance As Object, type As Object, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As System.Type(), copyBack As Boolean()) As Object
            Return NewLateBinding.LateGet(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack)
        End Function

        ''' <summary>
        ''' CInt rounds halves to even and parses strings, so CInt("2.5") is 2 and CInt("3.5") is 4.
        ''' Nothing gives 0, a non-numeric string throws InvalidCastException, and a value outside
        ''' the Integer range throws OverflowException.
        ''' </summary>
        Friend Shared Function ToInteger(value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function CompareText14(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText15(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText16(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function CompareText17(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        ''' <summary>
        ''' SelectedIndex is -1 when no page is selected.
        ''' </summary>
        Friend Shared Function GetSelectedIndex(target As Object) As Integer
            Return CType(target, TabControl).SelectedIndex
        End Function

        ''' <summary>
        ''' The index of the tab being painted in the DrawItem event; it pairs with GetTabPages and
        ''' GetTabPage to fetch the page whose caption is drawn.
        ''' </summary>
        Friend Shared Function GetIndex1(args As Object) As Integer
            Return CType(args, DrawItemEventArgs).Index
        End Function

        Friend Shared Function GetDarkBlue() As Color
            Return Color.DarkBlue
        End Function

        Friend Shared Function GetWhiteSmoke() As Color
            Return Color.WhiteSmoke
        End Function

        ''' <summary>
        ''' SystemColors.Control follows the Windows color scheme, unlike the fixed named colors
        ''' returned above.
        ''' </summary>
        Friend Shared Function GetControlColor() As Color
            Return SystemColors.Control
        End Function

        Friend Shared Function GetBlack11() As Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' This Graphics belongs to the current DrawItem event and is valid only while that handler
        ''' runs.
        ''' </summary>
        Friend Shared Function GetGraphics1(args As Object) As Object
            Return CType(args, DrawItemEventArgs).Graphics
        End Function

        ''' <summary>
        ''' Bounds is the rectangle of the tab being painted, in the TabControl's client
        ''' coordinates.
        ''' </summary>
        Friend Shared Function GetBounds1(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        ''' <summary>
        ''' The caller creates and owns the brush; this member neither keeps nor disposes it.
        ''' </summary>
        Friend Shared Sub FillRectangle(graphics As Object, brush As Object, rect As Rectangle)
            CType(graphics, Graphics).FillRectangle(CType(brush, Brush), rect)
        End Sub

        Friend Shared Function GetBounds2(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        Friend Shared Function GetBounds3(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        Friend Shared Function GetBounds4(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        Friend Shared Function GetBounds5(args As Object) As Rectangle
            Return CType(args, DrawItemEventArgs).Bounds
        End Function

        ''' <summary>
        ''' Alignment sets the horizontal placement inside the layout rectangle; Center centers the
        ''' caption across the tab's width.
        ''' </summary>
        Friend Shared Sub SetAlignment(format As Object, value As StringAlignment)
            CType(format, StringFormat).Alignment = value
        End Sub

        Friend Shared Function GetGraphics2(args As Object) As Object
            Return CType(args, DrawItemEventArgs).Graphics
        End Function

        Friend Shared Function GetTabPages(target As Object) As Object
            Return CType(target, TabControl).TabPages
        End Function

        Friend Shared Function GetIndex2(args As Object) As Integer
            Return CType(args, DrawItemEventArgs).Index
        End Function

        ''' <summary>
        ''' Item throws ArgumentOutOfRangeException for an index outside 0 to Count - 1.
        ''' </summary>
        Friend Shared Function GetTabPage(collection As Object, index As Integer) As Object
            Return CType(collection, TabControl.TabPageCollection).Item(index)
        End Function

        Friend Shared Function GetTabPageText2(target As Object) As String
            Return CType(target, TabPage).Text
        End Function

        ''' <summary>
        ''' Font returns the parent's font when the control has not set its own.
        ''' </summary>
        Friend Shared Function GetFont(target As Object) As Object
            Return CType(target, Control).Font
        End Function

        ''' <summary>
        ''' A Rectangle from GetBounds converts implicitly to RectangleF. The text is laid out and
        ''' clipped within that rectangle according to the StringFormat.
        ''' </summary>
        Friend Shared Sub DrawString(graphics As Object, text As String, font As Object, brush As Object, layout As RectangleF, format As Object)
            CType(graphics, Graphics).DrawString(text, CType(font, Font), CType(brush, Brush), layout, CType(format, StringFormat))
        End Sub

        Friend Shared Function GetRadioButtonChecked(target As Object) As Boolean
            Return CType(target, RadioButton).Checked
        End Function

        ''' <summary>
        ''' TabPageIndex is the page involved in a Selecting or Deselecting event, which can differ
        ''' from GetSelectedIndex while the event is running.
        ''' </summary>
        Friend Shared Function GetTabPageIndex1(args As Object) As Integer
            Return CType(args, TabControlCancelEventArgs).TabPageIndex
        End Function

        Friend Shared Function ShowMessage10(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' The cast is to the base CancelEventArgs, so TabControlCancelEventArgs fits. Setting True
        ''' in a Selecting handler keeps the current tab selected.
        ''' </summary>
        Friend Shared Sub SetCancel1(args As Object, value As Boolean)
            CType(args, ComponentModel.CancelEventArgs).Cancel = value
        End Sub

        Friend Shared Function GetTextBoxText(target As Object) As String
            Return CType(target, TextBox).Text
        End Function

        ''' <summary>
        ''' Spaces only are removed, so a text box holding only spaces trims to an empty string.
        ''' </summary>
        Friend Shared Function TrimText10(text As String) As String
            Return Trim(text)
        End Function

        Friend Shared Function CompareText18(left As String, right As String, textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function GetTabPageIndex2(args As Object) As Integer
            Return CType(args, TabControlCancelEventArgs).TabPageIndex
        End Function

        Friend Shared Function ShowMessage11(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Sub SetCancel2(args As Object, value As Boolean)
            CType(args, ComponentModel.CancelEventArgs).Cancel = value
        End Sub

        ''' <summary>
        ''' The loop order is GetEnumerator, then MoveNext before each GetCurrent, then
        ''' DisposeObject. Only direct children are visited; controls nested in child containers are
        ''' not.
        ''' </summary>
        Friend Shared Function GetEnumerator(controls As Object) As Object
            Return CType(controls, Control.ControlCollection).GetEnumerator()
        End Function

        ''' <summary>
        ''' Reading Current before the first MoveNext, or after MoveNext returned False, throws
        ''' InvalidOperationException.
        ''' </summary>
        Friend Shared Function GetCurrent(enumerator As Object) As Object
            Return CType(enumerator, IEnumerator).Current
        End Function

        ''' <summary>
        ''' AddHandler does not check for duplicates, so attaching the same handler twice makes it
        ''' run twice for each event.
        ''' </summary>
        Friend Shared Sub AddEnter(target As Object, handler As Object)
            AddHandler CType(target, Control).Enter, CType(handler, EventHandler)
        End Sub

        Friend Shared Sub AddTextChanged(target As Object, handler As Object)
            AddHandler CType(target, Control).TextChanged, CType(handler, EventHandler)
        End Sub

        ''' <summary>
        ''' CheckedChanged fires on both checking and unchecking. Switching between two grouped
        ''' radio buttons raises it once on each button.
        ''' </summary>
        Friend Shared Sub AddRadioButtonCheckedChanged(target As Object, handler As Object)
            AddHandler CType(target, RadioButton).CheckedChanged, CType(handler, EventHandler)
        End Sub

        Friend Shared Sub AddCheckBoxCheckedChanged(target As Object, handler As Object)
            AddHandler CType(target, CheckBox).CheckedChanged, CType(handler, EventHandler)
        End Sub

        Friend Shared Function MoveNext(enumerator As Object) As Boolean
            Return CType(enumerator, IEnumerator).MoveNext()
        End Function

        ''' <summary>
        ''' The target must implement IDisposable or the cast throws InvalidCastException.
        ''' </summary>
        Friend Shared Sub DisposeObject(target As Object)
            CType(target, IDisposable).Dispose()
        End Sub

        Friend Shared Sub SelectAll(target As Object)
            CType(target, TextBoxBase).SelectAll()
        End Sub

        ''' <summary>
        ''' KeyCode is the key without modifiers. Ctrl+Tab arrives as KeyCode Tab with GetControlKey
        ''' True, and Shift+Tab as Tab with GetShiftKey True.
        ''' </summary>
        Friend Shared Function GetKeyCode(args As Object) As Keys
            Return CType(args, KeyEventArgs).KeyCode
        End Function

        Friend Shared Function GetControlKey(args As Object) As Boolean
            Return CType(args, KeyEventArgs).Control
        End Function

        ''' <summary>
        ''' ActiveControl is Nothing when no child control is active.
        ''' </summary>
        Friend Shared Function GetActiveControl(container As Object) As Object
            Return CType(container, ContainerControl).ActiveControl
        End Function

        Friend Shared Function GetShiftKey(args As Object) As Boolean
            Return CType(args, KeyEventArgs).Shift
        End Function

        ''' <summary>
        ''' SelectNextControl searches the tab order starting after control; forward False searches
        ''' backward. tabStopOnly skips controls with TabStop False, nested also visits children of
        ''' child containers, and wrap continues from the other end. The result is True only if a
        ''' control was activated.
        ''' </summary>
        Friend Shared Function SelectNextControl(container As Object, control As Object, forward As Boolean, tabStopOnly As Boolean, nested As Boolean, wrap As Boolean) As Boolean
            Return CType(container, Control).SelectNextControl(CType(control, Control), forward, tabStopOnly, nested, wrap)
        End Function

    End Class

End Class
