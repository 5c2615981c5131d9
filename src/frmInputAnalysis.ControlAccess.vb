Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class ControlAccess
        ''' <summary>
        ''' Every helper here casts its target to the stated control type. A target of another type
        ''' throws InvalidCastException, and Nothing throws NullReferenceException on the property
        ''' set, so callers must pass a created control of that type.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign1(ByVal target As Object, ByVal value As System.Drawing.ContentAlignment)
            ' ContentAlignment combines a vertical and a horizontal position, so MiddleRight
            ' centres the text vertically and puts it against the right edge. The difference shows
            ' only when the label is larger than its text.
            CType(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' When AutoSize is True, the label resizes itself to fit its text. A Size set on it is
        ''' then overridden whenever the text or font changes.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize1(ByVal target As Object, ByVal value As Boolean)
            ' Switching AutoSize to False keeps the size the label has at that moment. A Size set
            ' afterwards through a size setter is then the one that stays.
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Location is in pixels from the top-left corner of the parent's client area, so Point(12,
        ''' 9) places the control 12 pixels right of that corner and 9 pixels below it. For a
        ''' top-level form the point is in screen coordinates.
        ''' </summary>
        Friend Shared Sub SetLocation1(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Assigning a different point raises Move and LocationChanged during this call.
            ' Assigning the point the control already has raises neither.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Name is the key used by the ControlCollection string lookup and Controls.Find. That
        ''' lookup ignores case and allows duplicates, returning the first match.
        ''' </summary>
        Friend Shared Sub SetName1(ByVal target As Object, ByVal value As String)
            ' The user never sees Name, and changing it does not change the control's Text or any
            ' variable that refers to the control.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Size(100, 23) sets Width to 100 and Height to 23. When MinimumSize or MaximumSize is
        ''' set, the result is kept within them.
        ''' </summary>
        Friend Shared Sub SetSize1(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' A real change raises Resize and SizeChanged. On a container it also queues a layout
            ' pass for the anchored and docked children.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex orders focus only among controls with the same parent; controls with equal
        ''' values fall back to their z-order.
        ''' </summary>
        Friend Shared Sub SetTabIndex1(ByVal target As Object, ByVal value As Int32)
            ' A negative TabIndex throws ArgumentOutOfRangeException. Equal values on sibling
            ' controls are allowed.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With the label's default UseMnemonic, an ampersand marks an access key. "&amp;Value"
        ''' shows as Value with the V underlined, and a literal ampersand needs "&amp;&amp;".
        ''' </summary>
        Friend Shared Sub SetLabelText1(ByVal target As Object, ByVal value As String)
            ' Assigning Nothing leaves the label with an empty string. An AutoSize label resizes
            ' to the new text within this call.
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' A label with AutoSize True already fits its text exactly, so every alignment value looks
        ''' the same on it.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign2(ByVal target As Object, ByVal value As System.Drawing.ContentAlignment)
            ' A value that is not a ContentAlignment member throws InvalidEnumArgumentException
            ' instead of being stored.
            CType(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' An AutoSize label grows to the right and downward from its Location as the text
        ''' lengthens. The Location itself stays where it was set.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize2(ByVal target As Object, ByVal value As Boolean)
            ' With False, text longer than the fixed size wraps at word boundaries, and whatever
            ' does not fit in the height is cut off.
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Negative coordinates are accepted and place part of the control beyond the parent's left
        ''' or top edge, where that part is clipped.
        ''' </summary>
        Friend Shared Sub SetLocation2(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Because the point is relative to the immediate parent, moving a container carries
            ' its children with it without changing their own Location values.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' A lookup by name with an empty or Nothing key finds no control. A control whose Name is
        ''' empty cannot be reached through the string indexer.
        ''' </summary>
        Friend Shared Sub SetName2(ByVal target As Object, ByVal value As String)
            ' Only this control's Name changes. A string key that a caller stored earlier is not
            ' updated and stops matching.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' A zero Width or Height is accepted. The control then has no drawing area, yet Visible
        ''' still reads True.
        ''' </summary>
        Friend Shared Sub SetSize2(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' Setting Size changes Width and Height together and raises one resize, whereas
            ' separate Width and Height assignments would raise two.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex values need not be contiguous. Siblings with 0, 5 and 9 are visited in that
        ''' order by Tab, and in reverse by Shift+Tab.
        ''' </summary>
        Friend Shared Sub SetTabIndex2(ByVal target As Object, ByVal value As Int32)
            ' TabIndexChanged is raised when the new value differs from the old one.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A line break inside the string starts a new line in the label. A wider string widens an
        ''' AutoSize label.
        ''' </summary>
        Friend Shared Sub SetLabelText2(ByVal target As Object, ByVal value As String)
            ' The label's preferred size is recomputed from this text, and that size sets its
            ' width while AutoSize is True.
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' FromArgb with three channels makes a fully opaque color (alpha 255). Each channel must
        ''' lie between 0 and 255 or ArgumentException is thrown, so 256 is rejected rather than
        ''' wrapped to 0.
        ''' </summary>
        Friend Shared Function MakeColor1(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            ' For example, MakeColor1(255, 0, 0) gives opaque red, whose ToArgb value is -65536,
            ' the signed form of hexadecimal FFFF0000.
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' The cast is to TextBoxBase, so this accepts a TextBox, RichTextBox or MaskedTextBox. The
        ''' text setters such as SetTextBoxText1 accept only a TextBox.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor1(ByVal target As Object, ByVal value As System.Drawing.Color)
            ' A text box does not support transparent background colours, so Color.Transparent
            ' here throws ArgumentException. Color.Empty returns the box to its default
            ' background.
            CType(target, System.Windows.Forms.TextBoxBase).BackColor = value
        End Sub

        ''' <summary>
        ''' The same Point means a different place on screen depending on the parent the control
        ''' ends up in, such as a group box or the form.
        ''' </summary>
        Friend Shared Sub SetLocation3(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A control that has no parent yet keeps the point and is placed there once an
            ' AddControl helper adds it.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Renaming a control leaves its Text unchanged, so the visible caption and the lookup key
        ''' stay independent of each other.
        ''' </summary>
        Friend Shared Sub SetName3(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Width and Height are pixel values before automatic scaling. SetAutoScaleDimensions and
        ''' SetAutoScaleMode decide how they change under another font or DPI.
        ''' </summary>
        Friend Shared Sub SetSize3(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' A container resized here lays out its anchored and docked children again, unless its
            ' layout is currently suspended.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' A control whose TabStop is False keeps its TabIndex, but pressing Tab skips it.
        ''' </summary>
        Friend Shared Sub SetTabIndex3(ByVal target As Object, ByVal value As Int32)
            ' The index is local to the parent, so TabIndex 0 inside a group box and TabIndex 0 on
            ' the form do not conflict.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Calling this with True after a size setter discards that explicit size at once, because
        ''' the label recomputes its size from its text.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize3(ByVal target As Object, ByVal value As Boolean)
            ' While AutoSize is True, a larger font applied through a SetFont helper also enlarges
            ' the label.
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Point(0, 0) places the control flush against the parent's client-area corner, inside any
        ''' border and below a form's title bar.
        ''' </summary>
        Friend Shared Sub SetLocation4(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Anchor distances are measured from where this setter places the control, so a parent
            ' resized later keeps those distances on the anchored edges.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Controls.Find with searchAllChildren True also searches nested containers, so a name
        ''' reused inside a group box can be found there too.
        ''' </summary>
        Friend Shared Sub SetName4(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Size is a structure passed by value, so later changes to the caller's variable do not
        ''' resize the control.
        ''' </summary>
        Friend Shared Sub SetSize4(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' A Dock setting other than None overrides this size along the docked edges when the
            ' parent next lays out its children.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Controls whose TabIndex values are equal keep their relative Tab order only as long as
        ''' their z-order stays the same.
        ''' </summary>
        Friend Shared Sub SetTabIndex4(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With AutoSize False, a long string wraps at word boundaries inside the fixed rectangle
        ''' and is cut off at the bottom edge.
        ''' </summary>
        Friend Shared Sub SetLabelText3(ByVal target As Object, ByVal value As String)
            ' With AutoSize True the label's width follows this text, so a longer string can
            ' extend the label over a neighbouring control.
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' For example, MakeColor2(0, 128, 0) gives a green whose ToArgb value is -16744448, the
        ''' signed form of FF008000.
        ''' </summary>
        Friend Shared Function MakeColor2(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            ' The result is an unnamed colour, so IsNamedColor is False even when the channels
            ' match a known colour.
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' BackColor fills the area behind the text. The text itself is coloured by ForeColor,
        ''' which the SetForeColor helpers set.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor2(ByVal target As Object, ByVal value As System.Drawing.Color)
            ' BackColorChanged is raised and the box repaints when the colour differs from the
            ' current one.
            CType(target, System.Windows.Forms.TextBoxBase).BackColor = value
        End Sub

        ''' <summary>
        ''' Setting the location on a docked control has no lasting effect, because the parent's
        ''' layout places a docked control itself.
        ''' </summary>
        Friend Shared Sub SetLocation5(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Controls["name"] on the parent's collection returns Nothing when no child has that name,
        ''' rather than throwing.
        ''' </summary>
        Friend Shared Sub SetName5(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Together with a location setter this defines Bounds. Setting Bounds directly would move
        ''' and resize the control in one step.
        ''' </summary>
        Friend Shared Sub SetSize5(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Shift+Tab walks the same TabIndex order backwards, so the order set here governs both
        ''' directions.
        ''' </summary>
        Friend Shared Sub SetTabIndex5(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' AutoSize does not stop the label from drawing past the parent's edge. A label grown by
        ''' long text near that edge is clipped by the parent.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize4(ByVal target As Object, ByVal value As Boolean)
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' An anchored control moved here keeps its anchor distances measured from this new
        ''' position.
        ''' </summary>
        Friend Shared Sub SetLocation6(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' ContainsKey on the parent's collection answers with the same rules as the name lookup,
        ''' so it finds this control under any casing of the name.
        ''' </summary>
        Friend Shared Sub SetName6(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' With Anchor set to both Left and Right, the width set here changes by the same amount as
        ''' the parent's width changes later.
        ''' </summary>
        Friend Shared Sub SetSize6(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Only controls that can take focus and have TabStop True are reached by Tab, whatever
        ''' TabIndex they hold.
        ''' </summary>
        Friend Shared Sub SetTabIndex6(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Setting Text to the value the label already shows raises no TextChanged and does not
        ''' resize the label.
        ''' </summary>
        Friend Shared Sub SetLabelText4(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' MakeColor3(255, 255, 255) gives opaque white, whose ToArgb value is -1 because all 32
        ''' bits are set.
        ''' </summary>
        Friend Shared Function MakeColor3(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' The colour is stored on this control only. Other text boxes keep their own BackColor
        ''' unless they take it from their parent.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor3(ByVal target As Object, ByVal value As System.Drawing.Color)
            CType(target, System.Windows.Forms.TextBoxBase).BackColor = value
        End Sub

        ''' <summary>
        ''' A location set before the parent's layout is resumed can still be changed by that layout
        ''' if the control is docked.
        ''' </summary>
        Friend Shared Sub SetLocation7(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' The name is only a key. It does not affect drawing, focus or the order in which controls
        ''' are laid out.
        ''' </summary>
        Friend Shared Sub SetName7(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Setting the same size again raises no resize events and does not trigger a layout pass.
        ''' </summary>
        Friend Shared Sub SetSize7(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' The Tab order is resolved again when focus moves, so changing TabIndex while the form is
        ''' shown takes effect on the next Tab press.
        ''' </summary>
        Friend Shared Sub SetTabIndex7(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Three zero channels give opaque black with ToArgb -16777216. This differs from
        ''' Color.Empty, whose alpha is 0 and whose ToArgb is 0.
        ''' </summary>
        Friend Shared Function MakeColor4(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' On a box made read-only through a SetReadOnly helper, this explicit colour is what it
        ''' shows instead of the system control colour.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor4(ByVal target As Object, ByVal value As System.Drawing.Color)
            CType(target, System.Windows.Forms.TextBoxBase).BackColor = value
        End Sub

        ''' <summary>
        ''' Coordinates are integer pixels, so positions from Double arithmetic must be converted,
        ''' for example with CInt, before a Point is built.
        ''' </summary>
        Friend Shared Sub SetLocation8(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' The parent's collection looks children up by Name, so two siblings given the same name
        ''' here are reached through the first one only.
        ''' </summary>
        Friend Shared Sub SetName8(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' A Size larger than the parent's client area is kept. The part beyond the parent's edge
        ''' is clipped, not scrolled into view, unless the parent scrolls.
        ''' </summary>
        Friend Shared Sub SetSize8(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Controls inside a container are reached by Tab only after the container's own position
        ''' in its parent's Tab order comes up.
        ''' </summary>
        Friend Shared Sub SetTabIndex8(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Setting Text raises TextChanged when the value differs, so its handlers run
        ''' synchronously inside this call.
        ''' </summary>
        Friend Shared Sub SetTextBoxText1(ByVal target As Object, ByVal value As String)
            ' MaxLength limits only what the user types, so text set here may be longer. Nothing
            ' leaves the box empty.
            CType(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Setting the same AutoSize value again does nothing. Changing it raises AutoSizeChanged.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize5(ByVal target As Object, ByVal value As Boolean)
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' A control made invisible through a SetVisible helper keeps its Location, and it
        ''' reappears at that spot when shown again.
        ''' </summary>
        Friend Shared Sub SetLocation9(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' A name lookup on the form's own collection reaches only its direct children. Controls
        ''' inside a group box need Controls.Find with a recursive search.
        ''' </summary>
        Friend Shared Sub SetName9(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' A TextBox with Multiline False sets its own height from its font, so only the width of
        ''' this Size takes effect on it.
        ''' </summary>
        Friend Shared Sub SetSize9(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex changes the focus order only. The drawing order of overlapping controls follows
        ''' z-order, which this leaves unchanged.
        ''' </summary>
        Friend Shared Sub SetTabIndex9(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' A label cannot take focus, so an access key marked here with an ampersand moves focus to
        ''' the next control in Tab order.
        ''' </summary>
        Friend Shared Sub SetLabelText5(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' MakeColor5(128, 128, 128) gives a mid grey whose ToArgb value is -8355712, the signed
        ''' form of FF808080.
        ''' </summary>
        Friend Shared Function MakeColor5(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' Whether a fixed background shows also depends on the box's read-only state, described at
        ''' SetReadOnly1.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor5(ByVal target As Object, ByVal value As System.Drawing.Color)
            CType(target, System.Windows.Forms.TextBoxBase).BackColor = value
        End Sub

        ''' <summary>
        ''' A location assigned while layout is suspended is stored at once. Only the arrangement of
        ''' children waits for ResumeLayout.
        ''' </summary>
        Friend Shared Sub SetLocation10(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Changing Name raises no event, so nothing is told when a lookup key changes.
        ''' </summary>
        Friend Shared Sub SetName10(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' The size is in the form's pixels before any DPI scaling, so on a scaled display the
        ''' final size can differ from the value passed.
        ''' </summary>
        Friend Shared Sub SetSize10(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Equal TabIndex values among siblings are not an error. Their Tab order then follows
        ''' z-order, which an AddControl call can change.
        ''' </summary>
        Friend Shared Sub SetTabIndex10(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' TextAlign on a TextBox only positions text horizontally. Right alignment keeps numbers
        ''' lined up on their last digit.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign1(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            ' Center keeps the text in the middle of the box while the user types. Right keeps it
            ' against the right edge.
            CType(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' The label measures its text with its current font, so an AutoSize label resizes again
        ''' whenever a SetFont helper changes that font.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize6(ByVal target As Object, ByVal value As Boolean)
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Moving a control changes only its own position. Siblings do not shift to make room
        ''' unless a layout panel arranges them.
        ''' </summary>
        Friend Shared Sub SetLocation11(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' The name is held as a string key, so a later rename takes effect for the next lookup
        ''' without any other update.
        ''' </summary>
        Friend Shared Sub SetName11(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Setting Size on a control that has no parent yet stores the size. Anchoring is measured
        ''' once it is added.
        ''' </summary>
        Friend Shared Sub SetSize11(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Containers such as a group box order their children among themselves, so values set here
        ''' compete only with siblings.
        ''' </summary>
        Friend Shared Sub SetTabIndex11(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' With AutoSize False, text wider than the label wraps onto further lines rather than
        ''' widening it.
        ''' </summary>
        Friend Shared Sub SetLabelText6(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' An AutoSize label ignores Size, so a width set for it in code has no effect until
        ''' AutoSize is turned off.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize7(ByVal target As Object, ByVal value As Boolean)
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' Location can be read back through GetLocation1 and changed there, then applied again
        ''' through a location setter.
        ''' </summary>
        Friend Shared Sub SetLocation12(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Controls.Find returns an array. It is empty when no control matches and holds every
        ''' match when several share the name.
        ''' </summary>
        Friend Shared Sub SetName12(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' The width and height given here are also the basis for Anchor adjustments when the
        ''' parent later resizes.
        ''' </summary>
        Friend Shared Sub SetSize12(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' A disabled control is skipped by Tab even though its TabIndex is unchanged.
        ''' </summary>
        Friend Shared Sub SetTabIndex12(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' Text set here repaints the label at once. The width of an AutoSize label follows within
        ''' the same call.
        ''' </summary>
        Friend Shared Sub SetLabelText7(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' Passing True grows or shrinks the label to fit the current text at once, before any
        ''' later text change.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize8(ByVal target As Object, ByVal value As Boolean)
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        ''' <summary>
        ''' A location given as Point(x, y) is equivalent to setting Left to x and Top to y in one
        ''' move, raising one set of move events.
        ''' </summary>
        Friend Shared Sub SetLocation13(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' Giving two controls the same name compiles and runs, and the conflict shows only when
        ''' code looks a control up by name.
        ''' </summary>
        Friend Shared Sub SetName13(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' A smaller Size clips what the control draws. It does not scale its contents down.
        ''' </summary>
        Friend Shared Sub SetSize13(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' TabIndex is an Int32, so large or sparse values are allowed as long as they are not
        ''' negative.
        ''' </summary>
        Friend Shared Sub SetTabIndex13(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' The string is stored as given. Leading or trailing spaces count toward an AutoSize
        ''' label's width.
        ''' </summary>
        Friend Shared Sub SetLabelText8(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        ''' <summary>
        ''' The alpha channel is fixed at 255, so the colour never blends with whatever lies behind
        ''' the control.
        ''' </summary>
        Friend Shared Function MakeColor6(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' A text box has no transparent mode, so this colour fills the whole box behind the text.
        ''' </summary>
        Friend Shared Sub SetTextBoxBackColor6(ByVal target As Object, ByVal value As System.Drawing.Color)
            CType(target, System.Windows.Forms.TextBoxBase).BackColor = value
        End Sub

        ''' <summary>
        ''' A form's own Location is measured on the screen, while every child's Location is
        ''' measured inside its parent.
        ''' </summary>
        Friend Shared Sub SetLocation14(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        ''' <summary>
        ''' A name given here is what Controls.Find and the string indexer match, regardless of the
        ''' control's type.
        ''' </summary>
        Friend Shared Sub SetName14(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        ''' <summary>
        ''' Changing the size of a control inside a layout panel can be overridden by that panel the
        ''' next time it lays out.
        ''' </summary>
        Friend Shared Sub SetSize14(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' Shift+Tab from the control with the smallest TabIndex wraps to the one with the largest
        ''' in the same container.
        ''' </summary>
        Friend Shared Sub SetTabIndex14(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        ''' <summary>
        ''' In a multiline box each line is aligned on its own within the box width.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign2(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            ' The alignment applies to text already present and to text typed later, with no
            ' change to the Text value.
            CType(target, System.Windows.Forms.TextBox).TextAlign = value
        End Sub

        ''' <summary>
        ''' FromArgb with equal arguments gives equal colours, both by ToArgb and by Color equality,
        ''' since neither result is a named colour.
        ''' </summary>
        Friend Shared Function MakeColor7(ByVal red As Int32, ByVal green As Int32, ByVal blue As Int32) As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(red, green, blue)
        End Function

        ''' <summary>
        ''' This casts to Control rather than TextBoxBase, so it applies to any control, including
        ''' labels.
        ''' </summary>
        Friend Shared Sub SetBackColor1(ByVal target As Object, ByVal value As System.Drawing.Color)
            ' BackColor is an ambient property, so child controls that never set their own
            ' BackColor show this colour as well.
            CType(target, System.Windows.Forms.Control).BackColor = value
        End Sub

        Friend Shared Sub SetLabelBorderStyle1(ByVal target As Object, ByVal value As System.Windows.Forms.BorderStyle)
            ' FixedSingle draws a one-pixel line around the label, Fixed3D draws a sunken edge,
            ' and None draws no border.
            CType(target, System.Windows.Forms.Label).BorderStyle = value
        End Sub

        ''' <summary>
        ''' The MarshalAs attribute only changes how the argument is passed when the call crosses
        ''' into COM. A managed caller hands the object over unchanged, so it must already be a
        ''' System.Drawing.Font or the cast throws InvalidCastException. Passing Nothing resets the
        ''' control to its parent's font.
        ''' </summary>
        Friend Shared Sub SetFont1(ByVal target As Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As Object)
            ' Font is ambient, so child controls that have no font of their own take this one. The
            ' Font object passed is assigned to the control as given.
            CType(target, System.Windows.Forms.Control).Font = CType(value, System.Drawing.Font)
        End Sub

        ''' <summary>
        ''' Color.Blue is a named color, and Color equality also compares that naming, so it is not
        ''' equal to FromArgb(0, 0, 255) even though the channels match. Compare ToArgb values when
        ''' checking a color set from here.
        ''' </summary>
        Friend Shared Function GetBlue1() As System.Drawing.Color
            ' Color.Blue has ToArgb value -16776961, the same as MakeColor1(0, 0, 255).ToArgb(),
            ' even though the two colours do not compare equal.
            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Sub SetForeColor1(ByVal target As Object, ByVal value As System.Drawing.Color)
            ' ForeColor is ambient, so children without their own ForeColor take this colour. On a
            ' label it colours the text.
            CType(target, System.Windows.Forms.Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLocation15(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A control's position inside a group box starts below the group box caption only if
            ' the given Y leaves room for it, since the point is not adjusted.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName15(ByVal target As Object, ByVal value As String)
            ' A name is a plain string with no required format, so an empty string is stored as
            ' given.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize15(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' Label height with AutoSize True comes from the font, so a Size here matters only
            ' once AutoSize is False.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex15(ByVal target As Object, ByVal value As Int32)
            ' TabIndex takes effect only while the control is a child of a container. Before it is
            ' added, the value is only stored.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText9(ByVal target As Object, ByVal value As String)
            ' The label raises TextChanged when the string differs, and an AutoSize label resizes
            ' within this call.
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLabelTextAlign3(ByVal target As Object, ByVal value As System.Drawing.ContentAlignment)
            ' TopLeft, the default for a label, puts text against the top and left edges.
            CType(target, System.Windows.Forms.Label).TextAlign = value
        End Sub

        ''' <summary>
        ''' The collection is handed back as Object. The AddControl helpers cast it back to
        ''' ControlCollection, so only a collection obtained from a control may be passed to them.
        ''' </summary>
        Friend Shared Function GetControls1(ByVal target As Object) As Object
            ' The returned collection is live, not a snapshot, so controls added later through an
            ' AddControl helper appear in it.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' Adding a control that already has a parent first removes it from that parent. Within one
        ''' collection, later additions sit lower in the z-order, so where controls overlap, the one
        ''' added first is drawn on top.
        ''' </summary>
        Friend Shared Sub AddControl1(ByVal collection As Object, ByVal item As Object)
            ' Adding a control to itself or to one of its own descendants throws
            ' ArgumentException. A top-level Form cannot be added unless its TopLevel is False.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls2(ByVal target As Object) As Object
            ' The collection object belongs to the control passed in, and every later call for the
            ' same control returns that same collection.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl2(ByVal collection As Object, ByVal item As Object)
            ' Add raises ControlAdded on the collection's owner and sets the added control's
            ' Parent to that owner.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls3(ByVal target As Object) As Object
            ' Controls reports only direct children. Controls nested in a container appear in that
            ' container's collection instead.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl3(ByVal collection As Object, ByVal item As Object)
            ' A control added while its new parent has layout suspended is positioned when a
            ' ResumeLayout helper lets layout run again.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Sub SetLocation16(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Dock and Anchor are applied after the location, so a docked control ends up wherever
            ' its parent's layout puts it.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName16(ByVal target As Object, ByVal value As String)
            ' The name has no effect on Tab order, drawing order or layout.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize16(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' A group box's size sets the area its children can show in. Children placed outside
            ' it are clipped.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex16(ByVal target As Object, ByVal value As Int32)
            ' Within a group box, the children's TabIndex values are separate from the group box's
            ' own value among its siblings.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetGroupBoxTabStop1(ByVal target As Object, ByVal value As Boolean)
            ' A group box does not receive focus itself. Tab moves into the controls it contains,
            ' which follow their own TabIndex order inside it.
            CType(target, System.Windows.Forms.GroupBox).TabStop = value
        End Sub

        Friend Shared Sub SetLocation17(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A picture box at this location draws its image starting from its top-left corner
            ' unless its SizeMode centres or stretches it.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName17(ByVal target As Object, ByVal value As String)
            ' Names of picture boxes follow the same lookup rules as any other control, since Name
            ' belongs to Control.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize17(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' With SizeMode Normal, an image larger than this size is cut off at the right and
            ' bottom edges.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        ''' <summary>
        ''' The cast is to PictureBox, so these tab setters reject any other control, even though
        ''' TabIndex and TabStop exist on Control.
        ''' </summary>
        Friend Shared Sub SetPictureBoxTabIndex1(ByVal target As Object, ByVal value As Int32)
            ' A picture box cannot take focus, so the TabIndex set here does not bring Tab to it.
            CType(target, System.Windows.Forms.PictureBox).TabIndex = value
        End Sub

        Friend Shared Sub SetPictureBoxTabStop1(ByVal target As Object, ByVal value As Boolean)
            ' TabStop True does not make a picture box reachable by Tab, because it cannot take
            ' focus.
            CType(target, System.Windows.Forms.PictureBox).TabStop = value
        End Sub

        Friend Shared Sub SetLocation18(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A picture box drawn over other controls hides them where they overlap, depending on
            ' z-order.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName18(ByVal target As Object, ByVal value As String)
            ' Setting the name does not load or change the image shown.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize18(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' With SizeMode StretchImage, this size is what the image is scaled to, so a different
            ' aspect ratio distorts it.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetPictureBoxTabIndex2(ByVal target As Object, ByVal value As Int32)
            ' The index still places the picture box among its siblings, so nearby focusable
            ' controls keep their relative order.
            CType(target, System.Windows.Forms.PictureBox).TabIndex = value
        End Sub

        Friend Shared Sub SetPictureBoxTabStop2(ByVal target As Object, ByVal value As Boolean)
            ' Changing TabStop raises TabStopChanged when the value differs.
            CType(target, System.Windows.Forms.PictureBox).TabStop = value
        End Sub

        Friend Shared Sub SetLocation19(ByVal target As Object, ByVal value As System.Drawing.Point)
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName19(ByVal target As Object, ByVal value As String)
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize19(ByVal target As Object, ByVal value As System.Drawing.Size)
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetPictureBoxTabIndex3(ByVal target As Object, ByVal value As Int32)
            CType(target, System.Windows.Forms.PictureBox).TabIndex = value
        End Sub

        Friend Shared Sub SetPictureBoxTabStop3(ByVal target As Object, ByVal value As Boolean)
            CType(target, System.Windows.Forms.PictureBox).TabStop = value
        End Sub

        Friend Shared Sub SetLabelAutoSize9(ByVal target As Object, ByVal value As Boolean)
            ' Setting AutoSize again to the same value changes nothing and does not resize the
            ' label.
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetFont2(ByVal target As Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As Object)
            ' Font is immutable, so changing its style or size means creating a new Font and
            ' passing it here again.
            CType(target, System.Windows.Forms.Control).Font = CType(value, System.Drawing.Font)
        End Sub

        Friend Shared Function GetBlue2() As System.Drawing.Color
            ' Color is a structure, so each call returns its own copy of the same named blue.
            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Sub SetForeColor2(ByVal target As Object, ByVal value As System.Drawing.Color)
            ' A disabled control draws its text in the system grey, whatever ForeColor holds.
            CType(target, System.Windows.Forms.Control).ForeColor = value
        End Sub

        Friend Shared Sub SetLocation20(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A label placed here draws only within its own bounds. Text that does not fit is
            ' clipped, not spilled onto neighbours.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName20(ByVal target As Object, ByVal value As String)
            ' A name lookup through the form's collection reaches only its direct children.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize20(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' A label's size with AutoSize True is set by its text and font, so this value matters
            ' only when AutoSize is False.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex17(ByVal target As Object, ByVal value As Int32)
            ' A label's TabIndex decides which control receives focus when the label's access key
            ' is pressed: the next focusable one in order.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText10(ByVal target As Object, ByVal value As String)
            ' A label's Text is not editable by the user. Only code such as this setter changes
            ' it.
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLabelAutoSize10(ByVal target As Object, ByVal value As Boolean)
            ' Turning AutoSize on again snaps the label back to the size its text needs.
            CType(target, System.Windows.Forms.Label).AutoSize = value
        End Sub

        Friend Shared Sub SetLocation21(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Location is read back unchanged by GetLocation1 unless layout or docking later moves
            ' the control.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName21(ByVal target As Object, ByVal value As String)
            ' Renaming a control raises no event, and no handler is told of the change.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize21(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' Width and Height here are outer dimensions, including any border the control draws.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex18(ByVal target As Object, ByVal value As Int32)
            ' Changing a label's TabIndex reorders which control its access key sends focus to.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLabelText11(ByVal target As Object, ByVal value As String)
            ' A label shows Text on one line when it fits. With AutoSize False, longer text wraps
            ' at spaces.
            CType(target, System.Windows.Forms.Label).Text = value
        End Sub

        Friend Shared Sub SetLocation22(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A combo box placed here opens its list below this point when there is room on the
            ' screen, and above it otherwise.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName22(ByVal target As Object, ByVal value As String)
            ' A name given to a combo box is independent of its selected text and of its items.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize22(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' The height of a standard combo box is set by its font, so mainly the width from this
            ' size applies.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex19(ByVal target As Object, ByVal value As Int32)
            ' Focus set by Tab on a combo box lets the user change its selection with the arrow
            ' keys.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetLocation23(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' A button at this location keeps it when the form resizes unless Anchor ties it to
            ' the right or bottom edge.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName23(ByVal target As Object, ByVal value As String)
            ' Renaming a button does not change its caption, which comes from Text.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize23(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' A button's text is drawn centred by default, and a caption wider than this size is
            ' cut off.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex20(ByVal target As Object, ByVal value As Int32)
            ' The button with the lowest TabIndex that can take focus is focused first when the
            ' form opens, unless another control is made active.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetButtonText1(ByVal target As Object, ByVal value As String)
            ' An ampersand marks the access key, so "&OK" lets Alt+O click the button, and "&&"
            ' shows a single ampersand.
            CType(target, System.Windows.Forms.ButtonBase).Text = value
        End Sub

        ''' <summary>
        ''' When this is True and visual styles are active, the button paints its themed background
        ''' and ignores BackColor.
        ''' </summary>
        Friend Shared Sub SetUseVisualStyleBackColor1(ByVal target As Object, ByVal value As Boolean)
            ' With False, a BackColor set on the button is painted instead of the themed
            ' background.
            CType(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub

        Friend Shared Sub SetLocation24(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Buttons placed in a row need distinct X values, because overlapping buttons cover
            ' each other in z-order.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Sub SetName24(ByVal target As Object, ByVal value As String)
            ' The button's Name and its Text are independent, so the lookup key does not follow
            ' the caption.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetSize24(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' Button size does not follow its text unless AutoSize is True, so a fixed size can
            ' cut off a long caption.
            CType(target, System.Windows.Forms.Control).Size = value
        End Sub

        Friend Shared Sub SetTabIndex21(ByVal target As Object, ByVal value As Int32)
            ' Enter activates the focused button, so the one Tab lands on first is the one a bare
            ' Enter press clicks.
            CType(target, System.Windows.Forms.Control).TabIndex = value
        End Sub

        Friend Shared Sub SetButtonText2(ByVal target As Object, ByVal value As String)
            ' Setting the same caption again raises no TextChanged.
            CType(target, System.Windows.Forms.ButtonBase).Text = value
        End Sub

        Friend Shared Sub SetUseVisualStyleBackColor2(ByVal target As Object, ByVal value As Boolean)
            ' Visual styles apply only when the application enables them, so this setting has a
            ' visible effect only then.
            CType(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value
        End Sub

        ''' <summary>
        ''' AutoScaleDimensions records the font or DPI baseline at which the sizes were laid out.
        ''' Together with AutoScaleMode it lets the form rescale those sizes when run under a
        ''' different font or DPI.
        ''' </summary>
        Friend Shared Sub SetAutoScaleDimensions(ByVal target As Object, ByVal value As System.Drawing.SizeF)
            ' With AutoScaleMode Dpi the value is a DPI pair such as (96, 96). Run at 144 DPI,
            ' sizes are scaled by 144 / 96 = 1.5, so a width of 100 becomes 150.
            CType(target, System.Windows.Forms.ContainerControl).AutoScaleDimensions = value
        End Sub

        Friend Shared Sub SetAutoScaleMode(ByVal target As Object, ByVal value As System.Windows.Forms.AutoScaleMode)
            ' AutoScaleMode None turns scaling off, so sizes stay in raw pixels at any DPI. Font
            ' scales by the ratio of the current font's character size to the recorded dimensions.
            CType(target, System.Windows.Forms.ContainerControl).AutoScaleMode = value
        End Sub

        ''' <summary>
        ''' ClientSize excludes the title bar and borders, unlike SetFormSize1, so the same Size
        ''' value gives a larger outer window here.
        ''' </summary>
        Friend Shared Sub SetClientSize1(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' ClientSize(400, 300) gives 400 by 300 pixels inside the borders. The outer Size
            ' grows by the border and title-bar sizes of the current window style.
            CType(target, System.Windows.Forms.Form).ClientSize = value
        End Sub

        Friend Shared Function GetControls4(ByVal target As Object) As Object
            ' The collection of a group box holds only the controls added to it, not those of the
            ' form around it.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl4(ByVal collection As Object, ByVal item As Object)
            ' Adding a control that is already in this same collection does not create a second
            ' entry.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls5(ByVal target As Object) As Object
            ' Controls of a container can be enumerated, and the order follows z-order: index 0 is
            ' drawn on top.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl5(ByVal collection As Object, ByVal item As Object)
            ' Adding children to a container whose layout is suspended avoids a layout pass for
            ' each addition.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls6(ByVal target As Object) As Object
            ' Count on the returned collection tells how many direct children the control has at
            ' that moment.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl6(ByVal collection As Object, ByVal item As Object)
            ' The added control's Location, Size and TabIndex are now interpreted relative to this
            ' collection's owner.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls7(ByVal target As Object) As Object
            ' Controls on a form includes containers such as group boxes but not the controls
            ' inside them.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl7(ByVal collection As Object, ByVal item As Object)
            ' The added control inherits ambient properties such as Font, ForeColor and BackColor
            ' from its new parent unless it has set its own.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls8(ByVal target As Object) As Object
            ' Removing a control through this collection would also clear its Parent. Adding it
            ' elsewhere then moves it there.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl8(ByVal collection As Object, ByVal item As Object)
            ' Adding to a form that is already shown makes the control appear at once, at its
            ' stored Location.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Function GetControls9(ByVal target As Object) As Object
            ' A control that is disposed is also removed from its parent's collection.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        Friend Shared Sub AddControl9(ByVal collection As Object, ByVal item As Object)
            ' Adding a child changes the container's z-order list, so the new child is drawn below
            ' those added before it.
            CType(collection, System.Windows.Forms.Control.ControlCollection).Add(CType(item, System.Windows.Forms.Control))
        End Sub

        Friend Shared Sub SetFont3(ByVal target As Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As Object)
            ' With AutoScaleMode Font, changing a container's font rescales its layout against the
            ' recorded AutoScaleDimensions.
            CType(target, System.Windows.Forms.Control).Font = CType(value, System.Drawing.Font)
        End Sub

        Friend Shared Sub SetFormMargin1(ByVal target As Object, ByVal value As System.Windows.Forms.Padding)
            ' Padding(3) sets all four sides to 3. A top-level form has no parent layout to read
            ' its Margin, so it matters only when the form is hosted as a child.
            CType(target, System.Windows.Forms.Form).Margin = value
        End Sub

        Friend Shared Sub SetName25(ByVal target As Object, ByVal value As String)
            ' A form's Name is not its title. The title bar shows Text, set through SetFormText1.
            CType(target, System.Windows.Forms.Control).Name = value
        End Sub

        Friend Shared Sub SetFormText1(ByVal target As Object, ByVal value As String)
            ' The title appears in the title bar and on the taskbar button. Nothing leaves the
            ' title empty.
            CType(target, System.Windows.Forms.Form).Text = value
        End Sub

        ''' <summary>
        ''' Each ResumeLayout call must balance an earlier SuspendLayout on the same control.
        ''' Passing True runs the pending layout at once; False defers it until a later
        ''' PerformLayout or layout event.
        ''' </summary>
        Friend Shared Sub ResumeLayout1(ByVal target As Object, ByVal performLayout As Boolean)
            ' Passing False and then calling a PerformLayout helper on the same control runs the
            ' layout once, instead of once in each call.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub ResumeLayout2(ByVal target As Object, ByVal performLayout As Boolean)
            ' SuspendLayout calls nest, so two of them need two ResumeLayout calls before layout
            ' runs again.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        ''' <summary>
        ''' While layout is still suspended on the target, this only marks layout as pending. The
        ''' pass then runs when the last ResumeLayout is called.
        ''' </summary>
        Friend Shared Sub PerformLayout1(ByVal target As Object)
            ' When layout is not suspended, this lays out the children at once, applying Dock and
            ' Anchor, and raises Layout during the call.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout3(ByVal target As Object, ByVal performLayout As Boolean)
            ' Resuming a child container before its parent lets the child arrange its own contents
            ' first, while the parent's layout still waits.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout2(ByVal target As Object)
            ' A layout pass recomputes only where Dock, Anchor or a layout panel applies. Controls
            ' placed only by Location stay where they are.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout4(ByVal target As Object, ByVal performLayout As Boolean)
            ' Passing True on a control with no pending layout changes nothing visible.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout3(ByVal target As Object)
            ' A pass on a container lays out its children. A pass on the form reaches nested
            ' containers through their own layout.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout5(ByVal target As Object, ByVal performLayout As Boolean)
            ' Balanced suspend and resume pairs keep the suspend count at zero, so later size
            ' changes lay out immediately.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout4(ByVal target As Object)
            ' Layout events raised here run their handlers synchronously, before this call
            ' returns.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout6(ByVal target As Object, ByVal performLayout As Boolean)
            ' ResumeLayout on a control that was not suspended still processes any pending layout
            ' when True is passed.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout5(ByVal target As Object)
            ' A layout forced here uses the sizes and locations already set, so those setters must
            ' run first for the result to reflect them.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout7(ByVal target As Object, ByVal performLayout As Boolean)
            ' True runs layout immediately when this call brings the suspend count to zero.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout6(ByVal target As Object)
            ' AutoSize controls are measured during the pass, so a label's final size is known
            ' once this returns.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout8(ByVal target As Object, ByVal performLayout As Boolean)
            ' Each container keeps its own suspend count, so resuming one does not resume another.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout7(ByVal target As Object)
            ' A pass on a form that is not yet shown still sets positions, and they take effect
            ' when it appears.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        ''' <summary>
        ''' EndInit closes a BeginInit on the same component. The cast throws InvalidCastException
        ''' if the target does not implement ISupportInitialize. Property values set between the two
        ''' calls may only take effect here.
        ''' </summary>
        Friend Shared Sub EndInit1(ByVal target As Object)
            ' Calling EndInit without a matching BeginInit on the same component breaks the order
            ' ISupportInitialize expects.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub ResumeLayout9(ByVal target As Object, ByVal performLayout As Boolean)
            ' Layout of a control that also implements ISupportInitialize runs normally here,
            ' independent of its EndInit.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout8(ByVal target As Object)
            ' Running layout after EndInit lets a component's deferred settings be included in the
            ' sizes computed.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout10(ByVal target As Object, ByVal performLayout As Boolean)
            ' Resuming layout with False leaves the pending layout to a later PerformLayout helper
            ' or layout event.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout9(ByVal target As Object)
            ' Controls whose layout is still suspended only mark layout as pending during this
            ' call.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout11(ByVal target As Object, ByVal performLayout As Boolean)
            ' Each ResumeLayout counts down the suspend count of its own target only.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout10(ByVal target As Object)
            ' A layout pass does not repaint immediately. Painting follows in later paint
            ' messages.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout12(ByVal target As Object, ByVal performLayout As Boolean)
            ' Passing True is what lets layout changes made while suspended show up without
            ' another call.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout11(ByVal target As Object)
            ' Repeated PerformLayout calls each run a full pass. Nothing is skipped because a
            ' previous pass ran.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub EndInit2(ByVal target As Object)
            ' The components that implement ISupportInitialize, such as PictureBox, may apply
            ' settings made since BeginInit only now.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub EndInit3(ByVal target As Object)
            ' Property values set between BeginInit and this call may be validated here, so an
            ' invalid combination may fail only now.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub ResumeLayout13(ByVal target As Object, ByVal performLayout As Boolean)
            ' The performLayout flag affects only this target. Its children lay out through the
            ' pass it triggers.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub EndInit4(ByVal target As Object)
            ' Each EndInit must come after all property setters for its component, so that they
            ' fall within the initialisation bracket.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub ResumeLayout14(ByVal target As Object, ByVal performLayout As Boolean)
            ' Once layout is resumed, later changes to Size or Dock lay out immediately again.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout12(ByVal target As Object)
            ' The Layout event arguments from this call name no particular affected control, so
            ' handlers treat it as a full pass.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub EndInit5(ByVal target As Object)
            ' EndInit applies to this one component only. Other components need their own call.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub EndInit6(ByVal target As Object)
            ' Calling EndInit after the form is shown still completes initialisation, but deferred
            ' settings take effect only from that point.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub ResumeLayout15(ByVal target As Object, ByVal performLayout As Boolean)
            ' With the suspend count back to zero, each further child added to this control
            ' triggers its own layout.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout13(ByVal target As Object)
            ' This is the pass that positions anchored and docked controls before the form is
            ' first drawn, when it runs before the form is shown.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout16(ByVal target As Object, ByVal performLayout As Boolean)
            ' Layout suspension also affects AutoSize containers, which resize to their contents
            ' only when layout runs.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout14(ByVal target As Object)
            ' A control with no children still raises Layout here, so handlers attached to it run.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        Friend Shared Sub ResumeLayout17(ByVal target As Object, ByVal performLayout As Boolean)
            ' Each suspended container must be resumed, or its children stay unarranged when it is
            ' resized.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub EndInit7(ByVal target As Object)
            ' A cast to ISupportInitialize succeeds only for components that implement it.
            ' Controls such as Label do not.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub EndInit8(ByVal target As Object)
            ' After EndInit a component behaves as when created, so further property setters apply
            ' immediately.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub EndInit9(ByVal target As Object)
            ' Calling EndInit once per BeginInit keeps the bracket balanced, and the order among
            ' different components does not matter to each one.
            CType(target, System.ComponentModel.ISupportInitialize).EndInit()
        End Sub

        Friend Shared Sub ResumeLayout18(ByVal target As Object, ByVal performLayout As Boolean)
            ' Resuming the form's own layout last lets all child containers finish arranging
            ' before the form lays them out.
            CType(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
        End Sub

        Friend Shared Sub PerformLayout15(ByVal target As Object)
            ' The final pass on the form settles the positions of its direct children and their
            ' docked or anchored sizes.
            CType(target, System.Windows.Forms.Control).PerformLayout()
        End Sub

        ''' <summary>
        ''' The value must be a System.Drawing.Icon or Nothing; any other object throws
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetFormIcon1(ByVal target As Object, ByVal value As Object)
            ' Passing Nothing makes the form show the default icon in its title bar.
            CType(target, System.Windows.Forms.Form).Icon = CType(value, System.Drawing.Icon)
        End Sub

        ''' <summary>
        ''' Setting Left and Top separately moves the control twice and raises LocationChanged for
        ''' each move, whereas a location setter changes both at once.
        ''' </summary>
        Friend Shared Sub SetLeft1(ByVal target As Object, ByVal value As Int32)
            ' Left(50) changes only the horizontal position and keeps Top, so Location.X reads 50
            ' afterwards.
            CType(target, System.Windows.Forms.Control).Left = value
        End Sub

        Friend Shared Sub SetTop1(ByVal target As Object, ByVal value As Int32)
            ' Top is measured downward from the top of the parent's client area, so a larger value
            ' places the control lower.
            CType(target, System.Windows.Forms.Control).Top = value
        End Sub

        ''' <summary>
        ''' Hiding a container also hides every control inside it.
        ''' </summary>
        Friend Shared Sub SetVisible1(ByVal target As Object, ByVal value As Boolean)
            ' A control set visible while its parent is hidden still reads Visible False until the
            ' parent is shown, though the setting is kept.
            CType(target, System.Windows.Forms.Control).Visible = value
        End Sub

        Friend Shared Sub SetVisible2(ByVal target As Object, ByVal value As Boolean)
            ' Setting Visible to True on a Form shows it modelessly, as Show does, without waiting
            ' for it to close.
            CType(target, System.Windows.Forms.Control).Visible = value
        End Sub

        ''' <summary>
        ''' Point is a structure, so this returns a copy. Changing X or Y on the result does not
        ''' move the control until the changed point is passed back through a location setter such
        ''' as SetLocation25.
        ''' </summary>
        Friend Shared Function GetLocation1(ByVal target As Object) As System.Drawing.Point
            Return CType(target, System.Windows.Forms.Control).Location
        End Function

        Friend Shared Sub SetLocation25(ByVal target As Object, ByVal value As System.Drawing.Point)
            ' Passing the point from GetLocation1 after editing it moves the control. For example,
            ' X + 10 moves it 10 pixels right.
            CType(target, System.Windows.Forms.Control).Location = value
        End Sub

        Friend Shared Function GetComboItems1(ByVal target As Object) As Object
            ' The items collection is live, so later additions through AddComboItem helpers appear
            ' in the list at once.
            Return CType(target, System.Windows.Forms.ComboBox).Items
        End Function

        ''' <summary>
        ''' Clearing the items also leaves the combo box with no selection (SelectedIndex -1), so a
        ''' selection made before the list is refilled is lost.
        ''' </summary>
        Friend Shared Sub ClearComboItems1(ByVal items As Object)
            ' Clear throws ArgumentException when the combo box has a DataSource, because the
            ' items then come from the bound data.
            CType(items, System.Windows.Forms.ComboBox.ObjectCollection).Clear()
        End Sub

        Friend Shared Function GetComboItems2(ByVal target As Object) As Object
            ' Each call for the same combo box returns its one items collection, so additions
            ' through any of these helpers accumulate.
            Return CType(target, System.Windows.Forms.ComboBox).Items
        End Function

        ''' <summary>
        ''' Add returns the zero-based position of the new entry, for example 0 for the first item
        ''' after ClearComboItems1. With Sorted on, the position reflects sorted order, not call
        ''' order. Adding Nothing throws ArgumentNullException.
        ''' </summary>
        Friend Shared Function AddComboItem1(ByVal items As Object, ByVal item As Object) As Int32
            ' Each entry shows its ToString text unless DisplayMember names a property. Duplicates
            ' are kept, so adding "A" twice gives two entries, at 0 and 1.
            Return CType(items, System.Windows.Forms.ComboBox.ObjectCollection).Add(item)
        End Function

        Friend Shared Function GetComboItems3(ByVal target As Object) As Object
            ' The collection holds any objects, not only strings, and Text on the combo box shows
            ' the selected item's display text.
            Return CType(target, System.Windows.Forms.ComboBox).Items
        End Function

        Friend Shared Function AddComboItem2(ByVal items As Object, ByVal item As Object) As Int32
            ' Adding items does not select any of them, so SelectedIndex stays -1 after
            ' ClearComboItems1 until something selects an entry.
            Return CType(items, System.Windows.Forms.ComboBox.ObjectCollection).Add(item)
        End Function

        Friend Shared Function GetComboItems4(ByVal target As Object) As Object
            ' Count on the collection gives the number of entries, which is 0 right after
            ' ClearComboItems1.
            Return CType(target, System.Windows.Forms.ComboBox).Items
        End Function

        Friend Shared Function AddComboItem3(ByVal items As Object, ByVal item As Object) As Int32
            ' The items collection cannot be modified while DataSource is set, so this Add throws
            ' ArgumentException in that case too.
            Return CType(items, System.Windows.Forms.ComboBox.ObjectCollection).Add(item)
        End Function

        ''' <summary>
        ''' A read-only text box switches to the system control background unless BackColor has been
        ''' set explicitly. An explicit color from a SetTextBoxBackColor helper wins whichever is
        ''' called first.
        ''' </summary>
        Friend Shared Sub SetReadOnly1(ByVal target As Object, ByVal value As Boolean)
            ' The user can still select and copy the text, and code can still set Text. Only
            ' typing, pasting and cutting are blocked.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly2(ByVal target As Object, ByVal value As Boolean)
            ' ReadOnlyChanged is raised when the value differs from the current one.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly3(ByVal target As Object, ByVal value As Boolean)
            ' A read-only box still takes focus and can be reached with Tab, unlike a disabled
            ' one.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly4(ByVal target As Object, ByVal value As Boolean)
            ' Passing False restores editing. The default background returns if BackColor was
            ' never set explicitly.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly5(ByVal target As Object, ByVal value As Boolean)
            ' ReadOnly does not stop TextChanged, so handlers still run when code sets Text on a
            ' read-only box.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly6(ByVal target As Object, ByVal value As Boolean)
            ' The caret still shows in a read-only box when it has focus, so the user can move
            ' through the text.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly7(ByVal target As Object, ByVal value As Boolean)
            ' The cast to TextBoxBase lets this apply to a RichTextBox or MaskedTextBox as well as
            ' a TextBox.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly8(ByVal target As Object, ByVal value As Boolean)
            ' Read-only state is per box, so each text box needs its own call.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly9(ByVal target As Object, ByVal value As Boolean)
            ' A read-only box still raises key events, so a KeyPreview form still sees keys
            ' pressed in it.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly10(ByVal target As Object, ByVal value As Boolean)
            ' Setting True twice changes nothing the second time and raises no event.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly11(ByVal target As Object, ByVal value As Boolean)
            ' Undo in a read-only box cannot alter the text, since editing is blocked.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly12(ByVal target As Object, ByVal value As Boolean)
            ' A read-only multiline box can still scroll, so long content stays readable.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly13(ByVal target As Object, ByVal value As Boolean)
            ' Read-only boxes keep their contents when the form resizes, since nothing here clears
            ' Text.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        Friend Shared Sub SetReadOnly14(ByVal target As Object, ByVal value As Boolean)
            ' The box keeps the text set before it became read-only, so content shown can be
            ' written first and locked after.
            CType(target, System.Windows.Forms.TextBoxBase).ReadOnly = value
        End Sub

        ''' <summary>
        ''' Changing Checked raises CheckedChanged and CheckStateChanged when the value differs, so
        ''' their handlers run inside this call.
        ''' </summary>
        Friend Shared Sub SetChecked1(ByVal target As Object, ByVal value As Boolean)
            ' On a ThreeState box, True sets CheckState to Checked and False sets Unchecked.
            ' Indeterminate also reads back as Checked True.
            CType(target, System.Windows.Forms.CheckBox).Checked = value
        End Sub

        ''' <summary>
        ''' With an owner-draw mode, the tab headers are painted only by a DrawItem handler; without
        ''' one they appear blank.
        ''' </summary>
        Friend Shared Sub SetTabDrawMode(ByVal target As Object, ByVal value As System.Windows.Forms.TabDrawMode)
            ' Normal lets the system draw the headers. OwnerDrawFixed gives every tab the same
            ' size and hands painting to DrawItem.
            CType(target, System.Windows.Forms.TabControl).DrawMode = value
        End Sub

        Friend Shared Function GetControls10(ByVal target As Object) As Object
            ' The collection of a TabControl holds its tab pages, so it can be enumerated to reach
            ' each page.
            Return CType(target, System.Windows.Forms.Control).Controls
        End Function

        ''' <summary>
        ''' With KeyPreview on, the form's key events fire before those of the focused control, so
        ''' the form can act on or suppress a key first.
        ''' </summary>
        Friend Shared Sub SetKeyPreview1(ByVal target As Object, ByVal value As Boolean)
            ' A form handler that sets Handled, or SuppressKeyPress on KeyDown, keeps the key from
            ' reaching the focused control.
            CType(target, System.Windows.Forms.Form).KeyPreview = value
        End Sub

        ''' <summary>
        ''' Form.Size includes the title bar and borders, so the same Size value leaves a smaller
        ''' client area than SetClientSize1 would.
        ''' </summary>
        Friend Shared Sub SetFormSize1(ByVal target As Object, ByVal value As System.Drawing.Size)
            ' The size is kept within MinimumSize and MaximumSize, and within the smallest window
            ' the system allows.
            CType(target, System.Windows.Forms.Form).Size = value
        End Sub

        Friend Shared Sub SetTextBoxText2(ByVal target As Object, ByVal value As String)
            ' The whole contents are replaced. A box with Multiline False shows the text on a
            ' single line.
            CType(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' CStr on a Double follows the current thread culture, so 1.5 shows as "1,5" where the
        ''' comma is the decimal separator. Very large or very small magnitudes come out in exponent
        ''' form, such as "1E+20". The text is for display and may not parse back under another
        ''' culture.
        ''' </summary>
        Friend Shared Function DoubleToString1(ByVal value As Double) As String
            ' Double division by zero gives infinity or NaN rather than throwing, and CStr turns
            ' these into the culture's text for those values.
            Return CStr(value)
        End Function

        Friend Shared Sub SetTextBoxText3(ByVal target As Object, ByVal value As String)
            ' A number shown here is plain text, so reading it back needs a parse that uses the
            ' same culture that formatted it.
            CType(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' A Long always converts exactly, with a leading minus sign for negatives and no group
        ''' separators, so 1234567 shows as "1234567".
        ''' </summary>
        Friend Shared Function LongToString1(ByVal value As Long) As String
            ' Long.MinValue, -9223372036854775808, also converts without overflow.
            Return CStr(value)
        End Function

        Friend Shared Sub SetTextBoxText4(ByVal target As Object, ByVal value As String)
            ' Text from LongToString1 holds no group separators, so digits appear unbroken in the
            ' box.
            CType(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Int rounds toward negative infinity, not toward zero, so 2.7 gives 2 but -2.7 gives -3.
        ''' The result stays a Double, so values beyond the range of Long come back without
        ''' overflow.
        ''' </summary>
        Friend Shared Function IntegerPart1(ByVal value As Double) As Double
            ' Int(NaN) stays NaN and infinities stay infinite. For -0.5 the result is -1, not 0.
            Return Int(value)
        End Function

        ''' <summary>
        ''' A whole-valued Double such as 3.0 shows as "3", with no decimal separator. Other values
        ''' follow the same culture rules as DoubleToString1.
        ''' </summary>
        Friend Shared Function DoubleToString2(ByVal value As Double) As String
            ' Given the result of IntegerPart1 for 2.7, which is 2, this shows "2".
            Return CStr(value)
        End Function

        Friend Shared Sub SetTextBoxText5(ByVal target As Object, ByVal value As String)
            ' Setting Text with the same string the box already holds raises no TextChanged.
            CType(target, System.Windows.Forms.TextBox).Text = value
        End Sub

        ''' <summary>
        ''' Disabling a control also disables every child control it contains.
        ''' </summary>
        Friend Shared Sub SetEnabled1(ByVal target As Object, ByVal value As Boolean)
            ' A disabled control stays visible but is greyed and takes no focus or input. Its
            ' Enabled reads False while any parent is disabled.
            CType(target, System.Windows.Forms.Control).Enabled = value
        End Sub

        ''' <summary>
        ''' Int64 is the same type as Long, so this gives the same text as LongToString1 for the
        ''' same value.
        ''' </summary>
        Friend Shared Function LongToString2(ByVal value As Int64) As String
            ' CLng on the text converts it back, so 42 gives "42" and CLng("42") returns 42.
            Return CStr(value)
        End Function

    End Class
End Class
