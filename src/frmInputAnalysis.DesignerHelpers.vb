' Sets properties on Windows Forms controls for a form through a nested class of shared helpers,
' each of which takes its target as Object, casts it with DirectCast to the control type it
' expects, and writes one property: location, size, name, tab index, text, alignment, auto-size,
' tab stop or color. The control tree is built through paired helpers: a GetControls function
' hands back a parent's child collection as Object, and an AddControl sub casts that object back
' and appends a child to it. Colors come from the MakeColor functions or the transparent-color
' function and are then passed to a ForeColor or BackColor setter. No helper keeps state, so the
' caller alone decides the order of steps. A wrong type or a Nothing target shows up only at run
' time, as an exception.
Partial Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class DesignerHelpers
        ''' <summary>
        ''' Writes Control.TabIndex, which orders focus moves under the Tab key among siblings;
        ''' lower values get focus first, and a negative value makes the setter throw
        ''' ArgumentOutOfRangeException.
        ''' </summary>
        Friend Shared Sub SetTabIndex1(ByVal target As Object, ByVal value As Integer)
            ' DirectCast performs no conversion: a target that is not a Control raises
            ' InvalidCastException, while Nothing passes the cast unchanged, so the assignment
            ' then raises NullReferenceException instead.
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Only a Label, or a type derived from it such as LinkLabel, passes this cast; a TextBox
        ''' or Button fails here even though both also expose Text through Control.
        ''' </summary>
        Friend Shared Sub SetLabelText1(ByVal target As Object, ByVal value As String)
            ' Control.Text turns Nothing into an empty string, so a Nothing value blanks the label
            ' rather than failing; if AutoSize is already on, the label's width follows the new
            ' text at once.
            DirectCast(target, Label).Text = value
        End Sub
        ''' <summary>
        ''' Location is in pixels from the top-left corner of the parent's client area, not the
        ''' screen; Point(12, 30) puts the control 12 pixels right of and 30 pixels below that
        ''' corner.
        ''' </summary>
        Friend Shared Sub SetLocation1(ByVal target As Object, ByVal value As Point)
            ' Point is a structure, so X and Y arrive together and change in one property set,
            ' raising LocationChanged once rather than once per coordinate.
            DirectCast(target, Control).Location = value
        End Sub
        ''' <summary>
        ''' Name is only an identifier for lookup: the parent collection's string indexer and Find
        ''' match it without regard to case, and nothing here stops two siblings from sharing a
        ''' name.
        ''' </summary>
        Friend Shared Sub SetName1(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        ''' <summary>
        ''' Size is width then height in pixels; Size(100, 20) makes the control 100 wide and 20
        ''' tall, so with Location.X at 12 its right edge falls at 112 inside the parent.
        ''' </summary>
        Friend Shared Sub SetSize1(ByVal target As Object, ByVal value As Size)
            ' For a single-line TextBox whose AutoSize is on, the height part is replaced by the
            ' height its font needs, so only the width is certain to take effect.
            DirectCast(target, Control).Size = value
        End Sub
        ''' <summary>
        ''' Same body as SetTabIndex1; the number in a helper's name selects nothing, so any
        ''' TabIndex helper can set any control's position in tab order.
        ''' </summary>
        Friend Shared Sub SetTabIndex2(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Requires a TextBox specifically, because TextAlign is declared on TextBox; a
        ''' RichTextBox, which derives only from TextBoxBase, fails the cast.
        ''' </summary>
        Friend Shared Sub SetTextAlign1(ByVal target As Object, ByVal value As HorizontalAlignment)
            ' Alignment changes only how the text is laid out inside the box; the Text string read
            ' back afterwards is unchanged.
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        ''' <summary>
        ''' On a control already in a parent this moves it at once; before the Add it only records
        ''' the point, which is used once the control joins a parent.
        ''' </summary>
        Friend Shared Sub SetLocation2(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        ''' <summary>
        ''' Name and Text are independent properties, so changing one never alters what the user
        ''' sees or what the other holds.
        ''' </summary>
        Friend Shared Sub SetName2(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        ''' <summary>
        ''' Setting Size raises Resize and SizeChanged on the target, so any handler attached to
        ''' those events runs during this call.
        ''' </summary>
        Friend Shared Sub SetSize2(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        ''' <summary>
        ''' Tab index is compared only among controls with the same parent; a child inside a group
        ''' box is ordered among that box's children, and the box's own index places the whole group
        ''' in the outer order.
        ''' </summary>
        Friend Shared Sub SetTabIndex3(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Casts to GroupBox, so a Panel or other container fails here although Control also has
        ''' TabStop; a group box is not selectable, and its children keep their own tab settings.
        ''' </summary>
        Friend Shared Sub SetGroupBoxTabStop1(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, GroupBox).TabStop = value
        End Sub
        ''' <summary>
        ''' The text is drawn as the caption in the top border; an ampersand before a letter makes
        ''' it an access key instead of showing the ampersand.
        ''' </summary>
        Friend Shared Sub SetGroupBoxText1(ByVal target As Object, ByVal value As String)
            DirectCast(target, GroupBox).Text = value
        End Sub
        ''' <summary>
        ''' The same point means different screen positions depending on which parent's collection
        ''' the control later joins, so Location and the matching Add belong together.
        ''' </summary>
        Friend Shared Sub SetLocation3(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        ''' <summary>
        ''' Lookups by name go through the parent collection, so a control not yet added cannot be
        ''' found by this name from any parent.
        ''' </summary>
        Friend Shared Sub SetName3(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        ''' <summary>
        ''' Children are clipped to their parent's bounds, so a child at Location.Y 40 with height
        ''' 20 needs the parent to be at least 60 tall to show fully.
        ''' </summary>
        Friend Shared Sub SetSize3(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex4(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' HorizontalAlignment holds Left, Right and Center; an integer cast to the enum outside
        ''' those raises InvalidEnumArgumentException from the setter.
        ''' </summary>
        Friend Shared Sub SetTextAlign2(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        ''' <summary>
        ''' Casts to ButtonBase, the common base of Button, CheckBox and RadioButton, so one helper
        ''' serves all three; with AutoSize True the control grows to fit its text.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize1(ByVal target As Object, ByVal value As Boolean)
            ' A Label fails this cast even though it has its own AutoSize; the SetLabelAutoSize
            ' helpers take that type.
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        ''' <summary>
        ''' Negative coordinates are accepted and place the control partly outside its parent, where
        ''' the hidden part is clipped.
        ''' </summary>
        Friend Shared Sub SetLocation4(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        ''' <summary>
        ''' Name may be changed after the Add; later lookups by name in the parent collection then
        ''' match the new string.
        ''' </summary>
        Friend Shared Sub SetName4(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        ''' <summary>
        ''' When this button already has AutoSize on, the size given here acts as a floor that the
        ''' button can still exceed if its text needs more room.
        ''' </summary>
        Friend Shared Sub SetSize4(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        ''' <summary>
        ''' TabIndex values need not be consecutive: siblings with 0, 5 and 9 are visited in the
        ''' same order as 0, 1 and 2.
        ''' </summary>
        Friend Shared Sub SetTabIndex5(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' On a button the text is its caption; with an ampersand, &amp;Run shows as Run with R
        ''' underlined, and Alt+R clicks the button.
        ''' </summary>
        Friend Shared Sub SetButtonText1(ByVal target As Object, ByVal value As String)
            ' Changing the caption leaves any Click handlers attached to the control unchanged,
            ' since they belong to the object, not the text.
            DirectCast(target, ButtonBase).Text = value
        End Sub
        ''' <summary>
        ''' When True and visual styles are enabled, the button paints its themed background and
        ''' BackColor is ignored; False lets an explicit BackColor show.
        ''' </summary>
        Friend Shared Sub SetUseVisualStyleBackColor1(ByVal target As Object, ByVal value As Boolean)
            ' Only a ButtonBase passes this cast; a TabPage, which has its own
            ' UseVisualStyleBackColor, would raise InvalidCastException here.
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        Friend Shared Sub SetLocation5(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        ''' <summary>
        ''' Assigning the same name again is harmless: the property just stores the string.
        ''' </summary>
        Friend Shared Sub SetName5(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize5(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        ''' <summary>
        ''' Setting TabIndex changes neither the z-order nor the control's position in its parent's
        ''' collection; it affects keyboard focus order alone.
        ''' </summary>
        Friend Shared Sub SetTabIndex6(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Right alignment keeps the last characters of short numeric entries lined up in boxes of
        ''' the same width placed one above another.
        ''' </summary>
        Friend Shared Sub SetTextAlign3(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetButtonAutoSize2(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        ''' <summary>
        ''' For an auto-sized button, Location fixes the top-left corner, so growth from a longer
        ''' caption extends to the right and downward.
        ''' </summary>
        Friend Shared Sub SetLocation6(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName6(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize6(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        ''' <summary>
        ''' A control whose TabStop is False is skipped by the Tab key whatever its TabIndex.
        ''' </summary>
        Friend Shared Sub SetTabIndex7(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' The caption is read when the button paints, so a change here appears at the next repaint
        ''' with no further call.
        ''' </summary>
        Friend Shared Sub SetButtonText2(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        ''' <summary>
        ''' UseVisualStyleBackColor is a ButtonBase property, so it applies the same way to CheckBox
        ''' and RadioButton targets.
        ''' </summary>
        Friend Shared Sub SetUseVisualStyleBackColor2(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' Moving a control raises LocationChanged on it, and its parent lays out again.
        ''' </summary>
        Friend Shared Sub SetLocation7(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName7(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize7(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        ''' <summary>
        ''' Two siblings with equal TabIndex are both still reachable; only their order relative to
        ''' each other is left to the framework.
        ''' </summary>
        Friend Shared Sub SetTabIndex8(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetTextAlign4(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetButtonAutoSize3(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        ''' <summary>
        ''' Location is kept relative to the parent, so moving the parent moves this control with it
        ''' and leaves the stored point as it was.
        ''' </summary>
        Friend Shared Sub SetLocation8(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName8(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize8(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex9(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' An empty string gives a button with no caption; with AutoSize on it shrinks toward the
        ''' size of its border and padding.
        ''' </summary>
        Friend Shared Sub SetButtonText3(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        ''' <summary>
        ''' The flag is read each time the control paints, so setting it before or after the Add
        ''' gives the same result.
        ''' </summary>
        Friend Shared Sub SetUseVisualStyleBackColor3(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        Friend Shared Sub SetLocation9(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName9(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize9(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex10(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Alignment can be set before the box has a window handle; the value is kept and applied
        ''' when the handle is created.
        ''' </summary>
        Friend Shared Sub SetTextAlign5(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetButtonAutoSize4(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation10(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName10(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize10(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex11(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' As with the other caption helpers, a Nothing value leaves the button blank rather than
        ''' raising an error.
        ''' </summary>
        Friend Shared Sub SetButtonText4(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor4(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' With AutoSize True the label resizes to its text whenever Text changes, overriding any
        ''' width from a Size helper; with False it keeps its set size and wraps or clips longer
        ''' text.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize1(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        ''' <summary>
        ''' Color.FromArgb with three arguments fixes alpha at 255, so MakeColor1(0, 128, 0) gives
        ''' an opaque color with ARGB 255, 0, 128, 0; a component below 0 or above 255 raises
        ''' ArgumentException instead of being clamped.
        ''' </summary>
        Friend Shared Function MakeColor1(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Color
            ' The result carries no color name, so comparing it with a named constant such as
            ' Color.Green gives False even when every channel matches.
            Return Color.FromArgb(red, green, blue)
        End Function
        ''' <summary>
        ''' ForeColor is an ambient property: a child that never had its own ForeColor set shows the
        ''' parent's value, so setting it on a container recolors such children too.
        ''' </summary>
        Friend Shared Sub SetForeColor1(ByVal target As Object, ByVal value As Color)
            ' The cast is to Control, so any control type is accepted; Color.Empty clears the
            ' control's own value so that it inherits from its parent again.
            DirectCast(target, Control).ForeColor = value
        End Sub
        Friend Shared Sub SetLocation11(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName11(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize11(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex12(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' With AutoSize on, a longer string widens the label at once, while controls to its right
        ''' keep their own Location, so the label can run under them.
        ''' </summary>
        Friend Shared Sub SetLabelText2(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        ''' <summary>
        ''' Returns the target's child collection typed as Object, so no compile-time type check
        ''' applies; it is the parent's own collection, and adding to it changes the parent's
        ''' children directly.
        ''' </summary>
        Friend Shared Function GetControls1(ByVal target As Object) As Object
            ' Repeated calls for the same parent return the same collection object.
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' Expects the object from a GetControls call plus a child control; if the child already
        ''' has a different parent it is removed from that one first, because a control has only one
        ''' parent at a time.
        ''' </summary>
        Friend Shared Sub AddControl1(ByVal target As Object, ByVal value As Object)
            ' Add appends at the back of the z-order, where index 0 is drawn on top, so when two
            ' children overlap, the one added earlier covers the later one; adding a child already
            ' in this collection does not raise the count.
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        ''' <summary>
        ''' Use GetControls and AddControl in that order: passing the parent control itself, rather
        ''' than its collection, to an AddControl helper fails the cast to ControlCollection.
        ''' </summary>
        Friend Shared Function GetControls2(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl2(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        ''' <summary>
        ''' GetControls and AddControl helpers with matching numbers have identical bodies, so the
        ''' result of any GetControls may be passed to any AddControl.
        ''' </summary>
        Friend Shared Function GetControls3(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' Once added, the child's Location is read inside this parent, and its TabIndex is
        ''' compared only with siblings in this collection.
        ''' </summary>
        Friend Shared Sub AddControl3(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls4(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl4(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls5(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl5(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls6(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl6(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        ''' <summary>
        ''' Location set after the Add moves the control inside its new parent; set before, it waits
        ''' until the control joins a parent.
        ''' </summary>
        Friend Shared Sub SetLocation12(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName12(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize12(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex13(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Writes the same GroupBox flag as SetGroupBoxTabStop1; whatever the value, the children
        ''' keep their own TabStop and TabIndex.
        ''' </summary>
        Friend Shared Sub SetGroupBoxTabStop2(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, GroupBox).TabStop = value
        End Sub
        ''' <summary>
        ''' An empty string removes the caption, and the border is then drawn without the gap that
        ''' otherwise holds the text.
        ''' </summary>
        Friend Shared Sub SetGroupBoxText2(ByVal target As Object, ByVal value As String)
            DirectCast(target, GroupBox).Text = value
        End Sub
        ''' <summary>
        ''' Label.AutoSize ignores the Size helpers while True, so calling it before or after them
        ''' gives the same final size.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize2(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        ''' <summary>
        ''' The same rule as MakeColor1: MakeColor2(255, 0, 0) gives opaque red with alpha 255,
        ''' while MakeColor2(256, 0, 0) raises ArgumentException before any control is touched.
        ''' </summary>
        Friend Shared Function MakeColor2(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Color
            Return Color.FromArgb(red, green, blue)
        End Function
        ''' <summary>
        ''' Changing ForeColor raises ForeColorChanged on this control and on children that inherit
        ''' the value, so they repaint in the new color.
        ''' </summary>
        Friend Shared Sub SetForeColor2(ByVal target As Object, ByVal value As Color)
            DirectCast(target, Control).ForeColor = value
        End Sub
        Friend Shared Sub SetLocation13(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName13(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize13(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex14(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText3(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        ''' <summary>
        ''' For a RadioButton or CheckBox the fitted size covers the check glyph plus the caption,
        ''' so a longer caption also widens the clickable area.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize5(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation14(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName14(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize14(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex15(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' RadioButton sets its own TabStop when its checked state changes, so within a group the
        ''' checked button normally holds TabStop and gets focus from Tab; a value written here can
        ''' be replaced at the next check change.
        ''' </summary>
        Friend Shared Sub SetRadioTabStop1(ByVal target As Object, ByVal value As Boolean)
            ' Arrow keys, not Tab, move between radio buttons that share a parent.
            DirectCast(target, RadioButton).TabStop = value
        End Sub
        ''' <summary>
        ''' On a RadioButton the text is drawn beside the circle; changing it keeps the current
        ''' checked state.
        ''' </summary>
        Friend Shared Sub SetButtonText5(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor5(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        Friend Shared Sub SetButtonAutoSize6(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation15(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName15(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize15(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex16(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Same cast and effect as SetRadioTabStop1; a CheckBox fails here although it shares
        ''' ButtonBase, because the cast names RadioButton.
        ''' </summary>
        Friend Shared Sub SetRadioTabStop2(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, RadioButton).TabStop = value
        End Sub
        Friend Shared Sub SetButtonText6(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor6(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        Friend Shared Sub SetButtonAutoSize7(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation16(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName16(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize16(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex17(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetRadioTabStop3(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, RadioButton).TabStop = value
        End Sub
        ''' <summary>
        ''' Access keys apply to radio buttons too: Alt with the underlined letter checks that
        ''' button and moves focus to it.
        ''' </summary>
        Friend Shared Sub SetButtonText7(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor7(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        ''' <summary>
        ''' Which collection a radio button joins decides its group: checking one button unchecks
        ''' only the other radio buttons under the same parent.
        ''' </summary>
        Friend Shared Function GetControls7(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' The child goes to the end of the collection, so the order of these calls decides z-order
        ''' and the default order in which the collection lists children.
        ''' </summary>
        Friend Shared Sub AddControl7(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls8(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl8(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls9(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl9(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls10(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl10(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Sub SetLocation17(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName17(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize17(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex18(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Because the group box cannot take focus, Tab passes directly to its lowest-index child
        ''' that has TabStop set.
        ''' </summary>
        Friend Shared Sub SetGroupBoxTabStop3(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, GroupBox).TabStop = value
        End Sub
        Friend Shared Sub SetGroupBoxText3(ByVal target As Object, ByVal value As String)
            DirectCast(target, GroupBox).Text = value
        End Sub
        Friend Shared Sub SetLocation18(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName18(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize18(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex19(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetTextAlign6(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        ''' <summary>
        ''' Turning AutoSize off after text is set keeps the size the label had grown to; turning it
        ''' on later resizes it at once to the current text.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize3(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation19(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName19(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize19(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex20(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' With UseMnemonic on, the default, &amp;Name shows as Name with N underlined, and Alt+N
        ''' moves focus to the next control in tab order after the label.
        ''' </summary>
        Friend Shared Sub SetLabelText4(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        Friend Shared Sub SetLocation20(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName20(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize20(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex21(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetTextAlign7(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize4(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation21(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName21(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize21(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex22(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText5(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        Friend Shared Function GetControls11(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' A container keeps its own children when it is added, so building an inner group before
        ''' adding it to its outer parent gives the same tree as adding in the reverse order.
        ''' </summary>
        Friend Shared Sub AddControl11(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls12(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl12(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls13(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl13(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls14(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' Adding a child makes the parent lay out again, so each call in a long run of adds
        ''' repeats layout for that parent.
        ''' </summary>
        Friend Shared Sub AddControl14(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Sub SetLocation22(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName22(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize22(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex23(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetGroupBoxTabStop4(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, GroupBox).TabStop = value
        End Sub
        ''' <summary>
        ''' Caption text does not resize the box; a caption wider than the box is cut off at its
        ''' border.
        ''' </summary>
        Friend Shared Sub SetGroupBoxText4(ByVal target As Object, ByVal value As String)
            DirectCast(target, GroupBox).Text = value
        End Sub
        ''' <summary>
        ''' AutoSize here affects only the ButtonBase's own size; it does not move siblings placed
        ''' beside it.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize8(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation23(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName23(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize23(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex24(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Only the shown caption changes; the button's Name and event handlers stay as they were.
        ''' </summary>
        Friend Shared Sub SetButtonText8(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor8(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        Friend Shared Sub SetButtonAutoSize9(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation24(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName24(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize24(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex25(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetButtonText9(ByVal target As Object, ByVal value As String)
            DirectCast(target, ButtonBase).Text = value
        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor9(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, ButtonBase).UseVisualStyleBackColor = value
        End Sub
        Friend Shared Sub SetLocation25(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName25(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize25(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex26(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' The enum value is stored on the TextBox, so the same alignment stays in effect if Text
        ''' is later replaced.
        ''' </summary>
        Friend Shared Sub SetTextAlign8(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize5(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation26(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName26(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize26(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex27(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText6(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize6(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation27(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName27(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize27(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex28(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' A label's text is display only: a label never takes focus, so its own TabIndex matters
        ''' only for where its access key sends focus.
        ''' </summary>
        Friend Shared Sub SetLabelText7(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        ''' <summary>
        ''' Components are Integer, so Byte values widen implicitly; MakeColor3(64, 64, 64) gives an
        ''' opaque gray with all three channels at 64 and alpha 255.
        ''' </summary>
        Friend Shared Function MakeColor3(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Color
            Return Color.FromArgb(red, green, blue)
        End Function
        ''' <summary>
        ''' Casts to TextBoxBase, so TextBox, RichTextBox and MaskedTextBox all pass; an explicit
        ''' BackColor also overrides the system color a read-only text box would otherwise paint
        ''' with.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor1(ByVal target As Object, ByVal value As Color)
            ' A TextBoxBase rejects Color.Transparent with ArgumentException, because text boxes
            ' do not support transparent backgrounds.
            DirectCast(target, TextBoxBase).BackColor = value
        End Sub
        Friend Shared Sub SetLocation28(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName28(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize28(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex29(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetTextAlign9(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize7(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation29(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName29(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize29(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex30(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText8(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        ''' <summary>
        ''' With AutoSize off, a Label wraps text at word boundaries inside its set width, and what
        ''' does not fit below is clipped.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize8(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation30(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName30(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize30(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex31(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText9(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize9(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation31(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName31(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize31(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex32(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText10(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        ''' <summary>
        ''' Location is stored in the parent's coordinates, so when the parent is later resized the
        ''' control keeps its offset from the parent's top-left corner unless its anchoring says
        ''' otherwise.
        ''' </summary>
        Friend Shared Sub SetLocation32(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName32(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize32(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex33(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetTextAlign10(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        Friend Shared Sub SetLabelAutoSize10(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation33(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName33(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize33(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex34(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        ''' <summary>
        ''' Very long text on an auto-sized label widens it past its parent's edge, where the rest
        ''' is clipped rather than wrapped.
        ''' </summary>
        Friend Shared Sub SetLabelText11(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        Friend Shared Sub SetLabelAutoSize11(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, Label).AutoSize = value
        End Sub
        Friend Shared Sub SetLocation34(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName34(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize34(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex35(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetLabelText12(ByVal target As Object, ByVal value As String)
            DirectCast(target, Label).Text = value
        End Sub
        Friend Shared Sub SetLocation35(ByVal target As Object, ByVal value As Point)
            DirectCast(target, Control).Location = value
        End Sub
        Friend Shared Sub SetName35(ByVal target As Object, ByVal value As String)
            DirectCast(target, Control).Name = value
        End Sub
        Friend Shared Sub SetSize35(ByVal target As Object, ByVal value As Size)
            DirectCast(target, Control).Size = value
        End Sub
        Friend Shared Sub SetTabIndex36(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, Control).TabIndex = value
        End Sub
        Friend Shared Sub SetTextAlign11(ByVal target As Object, ByVal value As HorizontalAlignment)
            DirectCast(target, TextBox).TextAlign = value
        End Sub
        ''' <summary>
        ''' Returns the named color Transparent, with alpha 0; unlike a MakeColor result it carries
        ''' a name, so it compares equal to Color.Transparent.
        ''' </summary>
        Friend Shared Function GetTransparentColor() As Color
            Return Color.Transparent
        End Function
        ''' <summary>
        ''' Only a TabPage passes the cast, so a Panel or the form itself fails here although both
        ''' have BackColor; children that never set their own BackColor take the page's value,
        ''' because BackColor is ambient.
        ''' </summary>
        Friend Shared Sub SetTabPageBackColor1(ByVal target As Object, ByVal value As Color)
            DirectCast(target, TabPage).BackColor = value
        End Sub
        ''' <summary>
        ''' Controls added to a TabPage's collection belong to that page alone and are hidden while
        ''' another page of its TabControl is selected.
        ''' </summary>
        Friend Shared Function GetControls15(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' The child's Location is then read inside the page's client area, below the tab strip of
        ''' the owning TabControl.
        ''' </summary>
        Friend Shared Sub AddControl15(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls16(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' Adding a TabPage to a TabControl's collection adds a tab for it; the order of these adds
        ''' sets the order of the tabs from left to right.
        ''' </summary>
        Friend Shared Sub AddControl16(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls17(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' An AddControl call works only on the collection object it is given, so the number in its
        ''' name does not tie it to any particular parent.
        ''' </summary>
        Friend Shared Sub AddControl17(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls18(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' When the parent is a form, added children appear when the form is shown; until then they
        ''' exist only as objects in the collection.
        ''' </summary>
        Friend Shared Sub AddControl18(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls19(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' The child's previous parent, if any, loses it here, so adding one control to two parents
        ''' in turn leaves it only in the second.
        ''' </summary>
        Friend Shared Sub AddControl19(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls20(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        ''' <summary>
        ''' Every AddControl helper casts both arguments before the Add, so a wrong type in either
        ''' position fails before the collection changes.
        ''' </summary>
        Friend Shared Sub AddControl20(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        Friend Shared Function GetControls21(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
        Friend Shared Sub AddControl21(ByVal target As Object, ByVal value As Object)
            DirectCast(target, Control.ControlCollection).Add(DirectCast(value, Control))
        End Sub
        ''' <summary>
        ''' Returns the collection like the other GetControls helpers; on its own it changes
        ''' nothing, and children appear only once an AddControl helper is given the result.
        ''' </summary>
        Friend Shared Function GetControls22(ByVal target As Object) As Object
            Return DirectCast(target, Control).Controls
        End Function
    End Class

End Class
