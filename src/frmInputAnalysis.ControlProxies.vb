' Builds the form's controls through small static accessors, one per property write or collection
' step. Each accessor receives its target as Object and casts it with DirectCast to the WinForms
' type that owns the member it sets. Setters write one property. The GetControls functions return
' a control's child collection as Object, and the AddControl subs take that collection back as
' their target to append a child, so adding a child needs GetControls on the parent first and its
' result passed on. Two kinds of function return fixed System.Drawing colors for later setters,
' and the class holds no fields or shared state.
Partial Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    Partial Friend Class ControlProxies
        ''' <summary>
        ''' Appends value to a ControlCollection, so target must already be a collection such as a
        ''' GetControls function returns, not the parent control itself. Passing the parent fails
        ''' the DirectCast with InvalidCastException. value is cast to Control before Add runs, so a
        ''' non-control object throws here rather than inside the collection. A control has only one
        ''' parent, so adding one that sits under another parent moves it.
        ''' </summary>
        Friend Shared Sub AddControl301(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        ''' <summary>
        ''' Returns target's own child collection typed as Object, the form the AddControl methods
        ''' expect as their target. Controls added through the returned collection belong to target
        ''' at once. A Nothing target passes DirectCast and then throws NullReferenceException when
        ''' Controls is read.
        ''' </summary>
        Friend Shared Function GetControls301(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' Its body is identical to AddControl301. Each add step has its own entry point, so
        ''' changing one leaves the others as they are, and a change meant for all adds has to be
        ''' made in each AddControl method.
        ''' </summary>
        Friend Shared Sub AddControl302(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        ''' <summary>
        ''' Performs the same read as GetControls301. The collection belongs to target alone, so a
        ''' result taken from one parent must not be reused to add children meant for a different
        ''' parent.
        ''' </summary>
        Friend Shared Function GetControls302(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' The order of Add calls sets each child's index in the collection. A lower index draws on
        ''' top, so a later-added child that overlaps an earlier one is drawn beneath it. Reordering
        ''' add steps can therefore change what is visible.
        ''' </summary>
        Friend Shared Sub AddControl303(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        ''' <summary>
        ''' Casts to TabPage rather than Control, so only a tab page is accepted. A TabControl sizes
        ''' and positions its pages to fill its display area, so this location can be replaced once
        ''' the page sits inside a tab control.
        ''' </summary>
        Friend Shared Sub SetTabPageLocation301(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.TabPage).Location = value

        End Sub
        ''' <summary>
        ''' Margin is the space kept outside the control by layout containers such as
        ''' FlowLayoutPanel and TableLayoutPanel, and it does not move a control that is placed by
        ''' Location. For example, New Padding(3, 0, 3, 0) keeps 3 pixels left and right and none
        ''' above or below.
        ''' </summary>
        Friend Shared Sub SetMargin301(ByVal target As Object, ByVal value As System.Windows.Forms.Padding)
            DirectCast(target, System.Windows.Forms.Control).Margin = value

        End Sub
        ''' <summary>
        ''' Name is the key used by ControlCollection.Find and by the string indexer on Controls, so
        ''' it has to match whatever looks the control up. WinForms does not require names to be
        ''' unique, and a lookup returns the first match.
        ''' </summary>
        Friend Shared Sub SetName301(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        ''' <summary>
        ''' Padding is space inside the control's bounds around its content, and for a container it
        ''' also shrinks the area that docked children fill. For example, New Padding(3) reserves 3
        ''' pixels on every edge, so a 200x100 page leaves 194x94 for docked content.
        ''' </summary>
        Friend Shared Sub SetPadding301(ByVal target As Object, ByVal value As System.Windows.Forms.Padding)
            DirectCast(target, System.Windows.Forms.Control).Padding = value

        End Sub
        ''' <summary>
        ''' Size goes through the control's bounds logic, so MinimumSize and MaximumSize clamp it. A
        ''' control with AutoSize on may resize itself again after this call.
        ''' </summary>
        Friend Shared Sub SetSize301(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        ''' <summary>
        ''' TabIndex must be zero or greater; the Control setter rejects a negative value with
        ''' ArgumentOutOfRangeException. The index orders keyboard focus only among siblings that
        ''' share a parent.
        ''' </summary>
        Friend Shared Sub SetTabPageTabIndex301(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.TabPage).TabIndex = value

        End Sub
        ''' <summary>
        ''' For a tab page, Text is the caption on its tab, and the tab's width follows that text
        ''' unless the TabControl uses a fixed size mode.
        ''' </summary>
        Friend Shared Sub SetTabPageText301(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.TabPage).Text = value

        End Sub
        ''' <summary>
        ''' With AutoSize True a Label sizes itself to its text and font, and it remeasures whenever
        ''' either changes, so an explicit Size does not stick. Set it False where a fixed box,
        ''' wrapping or TextAlign inside a larger area is wanted.
        ''' </summary>
        Friend Shared Sub SetLabelAutoSize301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        ''' <summary>
        ''' The MarshalAs attribute on value only changes how the argument is marshaled across a COM
        ''' boundary; on ordinary managed calls value passes through unchanged. value must be a
        ''' System.Drawing.Font or the DirectCast throws, and child controls that have no font of
        ''' their own inherit this one.
        ''' </summary>
        Friend Shared Sub SetFont301(ByVal target As Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)

        End Sub
        ''' <summary>
        ''' Returns the named color Blue. Color is a structure, so each caller gets its own value
        ''' and nothing a caller does with it affects other controls.
        ''' </summary>
        Friend Shared Function GetBlue301() As System.Drawing.Color
            Return System.Drawing.Color.Blue

        End Function
        ''' <summary>
        ''' ForeColor is an ambient property: children that have not set their own ForeColor follow
        ''' this one, so setting it on a container also recolors the text of those children.
        ''' </summary>
        Friend Shared Sub SetForeColor301(ByVal target As Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).ForeColor = value

        End Sub
        ''' <summary>
        ''' Location is measured from the top-left corner of the parent's client area. It places the
        ''' control only relative to the parent it is added to, and Dock or Anchor can move it later
        ''' during layout.
        ''' </summary>
        Friend Shared Sub SetLocation301(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName302(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        ''' <summary>
        ''' For example, Size(100, 23) sets Width 100 and Height 23. With Location (12, 40) the
        ''' control then spans x 12 to 112 and y 40 to 63.
        ''' </summary>
        Friend Shared Sub SetSize302(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        ''' <summary>
        ''' When two siblings have the same TabIndex, z-order settles which gets focus first. Gaps
        ''' in the numbers, such as 0, 2, 5, are allowed.
        ''' </summary>
        Friend Shared Sub SetTabIndex301(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' With UseMnemonic on, an ampersand in a Label's text marks the next letter as an access
        ''' key, and pressing it moves focus to the next control in tab order after the label. A
        ''' double ampersand shows one literal ampersand.
        ''' </summary>
        Friend Shared Sub SetLabelText301(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLocation302(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName303(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize303(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex302(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' Casts to ButtonBase, the common base of Button, CheckBox and RadioButton, so any of
        ''' those is accepted. A Label or TextBox target fails the cast even though both have a Text
        ''' property.
        ''' </summary>
        Friend Shared Sub SetButtonText301(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        ''' <summary>
        ''' When True and visual styles are active, the button draws the theme's background instead
        ''' of its BackColor.
        ''' </summary>
        Friend Shared Sub SetUseVisualStyleBackColor301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        ''' <summary>
        ''' BorderStyle takes None, FixedSingle or Fixed3D. The border is drawn inside the given
        ''' Size, so the client area left for the image shrinks by the border width on each edge.
        ''' </summary>
        Friend Shared Sub SetPictureBoxBorderStyle301(ByVal target As Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(target, System.Windows.Forms.PictureBox).BorderStyle = value

        End Sub
        Friend Shared Sub SetLocation303(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        ''' <summary>
        ''' Name never appears on screen and is separate from Text, so renaming a control here
        ''' leaves its visible caption unchanged.
        ''' </summary>
        Friend Shared Sub SetName304(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize304(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        ''' <summary>
        ''' Casts to PictureBox, so only a picture box is accepted. A PictureBox is not selectable,
        ''' so its TabIndex and TabStop only fix its place in the ordering and do not give it
        ''' keyboard focus.
        ''' </summary>
        Friend Shared Sub SetPictureBoxTabIndex301(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.PictureBox).TabIndex = value

        End Sub
        Friend Shared Sub SetPictureBoxTabStop301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.PictureBox).TabStop = value

        End Sub
        ''' <summary>
        ''' Assigning a font raises FontChanged. An AutoSize control then remeasures and resizes,
        ''' and children without their own font pick up the new one.
        ''' </summary>
        Friend Shared Sub SetFont302(ByVal target As Object, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Windows.Forms.Control+ActiveXFontMarshaler")> ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control).Font = DirectCast(value, System.Drawing.Font)

        End Sub
        Friend Shared Sub SetLocation304(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        ''' <summary>
        ''' A single-line TextBox keeps its height tied to the font's line height and ignores the
        ''' Size height. Setting Multiline True lets a given height stick and lets the ScrollBars
        ''' setting take effect.
        ''' </summary>
        Friend Shared Sub SetMultiline301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.TextBox).Multiline = value

        End Sub
        Friend Shared Sub SetName305(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        ''' <summary>
        ''' ScrollBars takes None, Horizontal, Vertical or Both. Scroll bars show only on a
        ''' multiline TextBox, and a horizontal bar does not appear while WordWrap is True, because
        ''' wrapped lines never run past the width.
        ''' </summary>
        Friend Shared Sub SetScrollBars301(ByVal target As Object, ByVal value As System.Windows.Forms.ScrollBars)
            DirectCast(target, System.Windows.Forms.TextBox).ScrollBars = value

        End Sub
        Friend Shared Sub SetSize305(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        ''' <summary>
        ''' For example, siblings given 0, 1 and 2 receive focus in that order on Tab and in reverse
        ''' on Shift+Tab. The children of a container are reached when tabbing enters that
        ''' container.
        ''' </summary>
        Friend Shared Sub SetTabIndex303(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelAutoSize302(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation305(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName306(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize306(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex304(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText302(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        ''' <summary>
        ''' Returns Color.Transparent, whose alpha is 0. A control shows its parent's background
        ''' through this color only when its style allows transparent back colors.
        ''' </summary>
        Friend Shared Function GetTransparent301() As System.Drawing.Color
            Return System.Drawing.Color.Transparent

        End Function
        ''' <summary>
        ''' Setting BackColor to a color with alpha below 255 throws ArgumentException on a control
        ''' whose style does not support transparent back colors. A Label supports it and paints its
        ''' parent's background behind its text. BackColor is ambient, so children without their own
        ''' BackColor follow it.
        ''' </summary>
        Friend Shared Sub SetBackColor301(ByVal target As Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).BackColor = value

        End Sub
        ''' <summary>
        ''' The collection stays attached to its control, so a child already added to a parent still
        ''' accepts its own children later through its own collection. The tree can therefore be
        ''' built in either order.
        ''' </summary>
        Friend Shared Function GetControls303(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' ControlCollection refuses, with ArgumentException, to add a top-level Form, or to add a
        ''' control to itself or to one of its own descendants.
        ''' </summary>
        Friend Shared Sub AddControl304(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls304(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl305(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls305(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' Adding raises ControlAdded on the parent and ParentChanged on the child, so handlers
        ''' wired up before this call run during it.
        ''' </summary>
        Friend Shared Sub AddControl306(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls306(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' A child's Location is read relative to the parent it is added to. Moving an add step to
        ''' a different collection shifts the child on screen even though its Location stays the
        ''' same.
        ''' </summary>
        Friend Shared Sub AddControl307(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls307(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl308(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Sub SetLocation306(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName307(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize307(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        ''' <summary>
        ''' TabIndex values are compared only among controls with the same parent. A group box's
        ''' index ranks it among its siblings, while the children inside it are numbered separately.
        ''' </summary>
        Friend Shared Sub SetTabIndex305(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' Casts to GroupBox, so only a group box is accepted. A GroupBox is not selectable, so
        ''' TabStop does not bring focus to the box itself; tabbing enters its children in their own
        ''' TabIndex order.
        ''' </summary>
        Friend Shared Sub SetGroupBoxTabStop301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value

        End Sub
        ''' <summary>
        ''' The caption is drawn in the top border line. The area for children begins below the
        ''' caption's height, so a larger font pushes the usable area down.
        ''' </summary>
        Friend Shared Sub SetGroupBoxText301(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.GroupBox).Text = value

        End Sub
        Friend Shared Sub SetLocation307(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName308(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize308(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex306(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetGroupBoxTabStop302(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value

        End Sub
        Friend Shared Sub SetGroupBoxText302(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.GroupBox).Text = value

        End Sub
        Friend Shared Function GetControls308(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' RadioButtons that share a parent collection form one exclusive group, so checking one
        ''' clears the others. The collection chosen for each add therefore decides which radio
        ''' buttons work together.
        ''' </summary>
        Friend Shared Sub AddControl309(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls309(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl310(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls310(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' value may be a container that already holds children, and its whole subtree goes with it
        ''' into the new parent.
        ''' </summary>
        Friend Shared Sub AddControl311(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls311(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl312(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls312(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl313(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls313(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl314(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls314(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl315(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls315(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl316(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls316(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' Docked children are laid out from the highest collection index down, so the child added
        ''' last gets first claim on the edge it docks to.
        ''' </summary>
        Friend Shared Sub AddControl317(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Sub SetLocation308(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName309(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize309(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex307(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetGroupBoxTabStop303(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value

        End Sub
        Friend Shared Sub SetGroupBoxText303(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.GroupBox).Text = value

        End Sub
        Friend Shared Sub SetLocation309(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName310(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize310(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex308(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetGroupBoxTabStop304(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value

        End Sub
        Friend Shared Sub SetGroupBoxText304(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.GroupBox).Text = value

        End Sub
        Friend Shared Sub SetLocation310(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName311(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize311(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex309(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' TextAlign takes HorizontalAlignment Left, Right or Center and places the text within the
        ''' box's width. For example, Right lines numbers up against the right edge.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign301(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value

        End Sub
        Friend Shared Sub SetLocation311(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName312(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize312(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex310(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' The cast is to TextBox, so a RichTextBox or MaskedTextBox target fails here even though
        ''' both share TextBoxBase with TextBox.
        ''' </summary>
        Friend Shared Sub SetTextBoxTextAlign302(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value

        End Sub
        Friend Shared Sub SetLabelAutoSize303(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation312(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName313(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize313(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex311(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' Line breaks in the text are honored. A label with AutoSize True grows one line in height
        ''' per break, while a fixed-size label clips lines that fall past its height.
        ''' </summary>
        Friend Shared Sub SetLabelText303(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLabelAutoSize304(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation313(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName314(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize314(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex312(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText304(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        ''' <summary>
        ''' With AutoSize True a ButtonBase fits its text and image. For a Button in the default
        ''' GrowOnly mode it never shrinks below the Size already set, so that Size acts as a
        ''' minimum.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation314(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName315(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize315(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex313(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetButtonText302(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor302(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        Friend Shared Sub SetButtonAutoSize302(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation315(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName316(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize316(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex314(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetButtonText303(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor303(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        Friend Shared Sub SetButtonAutoSize303(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation316(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName317(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize317(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        ''' <summary>
        ''' Tab order moves focus only to controls that are enabled, visible and have TabStop True.
        ''' Any other control keeps its index but is skipped.
        ''' </summary>
        Friend Shared Sub SetTabIndex315(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetButtonText304(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor304(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        Friend Shared Sub SetButtonAutoSize304(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation317(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName318(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize318(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex316(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetButtonText305(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor305(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        Friend Shared Sub SetButtonAutoSize305(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation318(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName319(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize319(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex317(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' Casts to RadioButton rather than ButtonBase, so a Button or CheckBox target fails here
        ''' although the ButtonBase setters nearby accept it.
        ''' </summary>
        Friend Shared Sub SetRadioButtonTabStop301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.RadioButton).TabStop = value

        End Sub
        Friend Shared Sub SetButtonText306(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor306(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        ''' <summary>
        ''' For RadioButton and CheckBox targets, AutoSize fits the check glyph plus the text. The
        ''' cast stops at ButtonBase, so the same call serves all three button kinds.
        ''' </summary>
        Friend Shared Sub SetButtonAutoSize306(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation319(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName320(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize320(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex318(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetRadioButtonTabStop302(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.RadioButton).TabStop = value

        End Sub
        Friend Shared Sub SetButtonText307(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor307(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        Friend Shared Function GetControls317(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl318(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls318(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl319(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls319(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl320(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls320(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' Each add can trigger a layout of the parent. When many children are added in a row,
        ''' SuspendLayout and ResumeLayout on the parent can gather that work into one pass.
        ''' </summary>
        Friend Shared Sub AddControl321(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls321(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl322(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls322(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl323(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls323(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl324(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls324(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        Friend Shared Sub AddControl325(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Function GetControls325(ByVal target As Object) As Object
            Return DirectCast(target, System.Windows.Forms.Control).Controls

        End Function
        ''' <summary>
        ''' value is cast before Add runs, so when the cast fails the collection is left unchanged.
        ''' </summary>
        Friend Shared Sub AddControl326(ByVal target As Object, ByVal value As Object)
            DirectCast(target, System.Windows.Forms.Control.ControlCollection).Add(DirectCast(value, System.Windows.Forms.Control))

        End Sub
        Friend Shared Sub SetLocation320(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName321(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize321(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex319(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetGroupBoxTabStop305(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.GroupBox).TabStop = value

        End Sub
        ''' <summary>
        ''' Casts to ListControl, the base of ListBox and ComboBox. When True, items are shown
        ''' through FormatString, FormatInfo and the Format event instead of a plain ToString of
        ''' each item.
        ''' </summary>
        Friend Shared Sub SetFormattingEnabled301(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ListControl).FormattingEnabled = value

        End Sub
        Friend Shared Sub SetLocation321(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName322(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize322(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex320(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelAutoSize305(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation322(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName323(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize323(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex321(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText305(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLabelAutoSize306(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation323(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName324(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        ''' <summary>
        ''' Width and Height are pixels at the design scale. Form auto-scaling can multiply them at
        ''' run time, so a factor of 2.0 turns 100x20 into 200x40.
        ''' </summary>
        Friend Shared Sub SetSize324(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex322(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText306(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLocation324(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName325(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize325(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex323(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetTextBoxTextAlign303(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value

        End Sub
        Friend Shared Sub SetLabelAutoSize307(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation325(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName326(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize326(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex324(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText307(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLocation326(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName327(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize327(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex325(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetTextBoxTextAlign304(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value

        End Sub
        Friend Shared Sub SetLabelAutoSize308(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation327(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName328(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize328(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex326(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText308(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLocation328(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName329(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize329(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex327(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetTextBoxTextAlign305(ByVal target As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
            DirectCast(target, System.Windows.Forms.TextBox).TextAlign = value

        End Sub
        Friend Shared Sub SetLabelAutoSize309(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation329(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName330(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize330(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex328(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText309(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        Friend Shared Sub SetLocation330(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName331(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize331(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex329(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' An ampersand in button text marks an access key. Alt plus that letter clicks a Button or
        ''' checks a RadioButton, and a double ampersand shows one literal ampersand.
        ''' </summary>
        Friend Shared Sub SetButtonText308(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.ButtonBase).Text = value

        End Sub
        Friend Shared Sub SetUseVisualStyleBackColor308(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = value

        End Sub
        Friend Shared Function GetTransparent302() As System.Drawing.Color
            Return System.Drawing.Color.Transparent

        End Function
        Friend Shared Sub SetBackColor302(ByVal target As Object, ByVal value As System.Drawing.Color)
            DirectCast(target, System.Windows.Forms.Control).BackColor = value

        End Sub
        ''' <summary>
        ''' A bordered Label keeps its border inside its Size, so the text area shrinks. With
        ''' AutoSize True the label measures its text plus the border.
        ''' </summary>
        Friend Shared Sub SetLabelBorderStyle301(ByVal target As Object, ByVal value As System.Windows.Forms.BorderStyle)
            DirectCast(target, System.Windows.Forms.Label).BorderStyle = value

        End Sub
        Friend Shared Sub SetLocation331(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName332(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize332(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex330(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        Friend Shared Sub SetLabelText310(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub
        ''' <summary>
        ''' ContentAlignment places the text within the label's bounds; MiddleCenter, for example,
        ''' centers it both ways. The effect is visible only when the label is larger than its text,
        ''' that is, with AutoSize False.
        ''' </summary>
        Friend Shared Sub SetLabelTextAlign301(ByVal target As Object, ByVal value As System.Drawing.ContentAlignment)
            DirectCast(target, System.Windows.Forms.Label).TextAlign = value

        End Sub
        Friend Shared Sub SetLabelAutoSize310(ByVal target As Object, ByVal value As Boolean)
            DirectCast(target, System.Windows.Forms.Label).AutoSize = value

        End Sub
        Friend Shared Sub SetLocation332(ByVal target As Object, ByVal value As System.Drawing.Point)
            DirectCast(target, System.Windows.Forms.Control).Location = value

        End Sub
        Friend Shared Sub SetName333(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Control).Name = value

        End Sub
        Friend Shared Sub SetSize333(ByVal target As Object, ByVal value As System.Drawing.Size)
            DirectCast(target, System.Windows.Forms.Control).Size = value

        End Sub
        Friend Shared Sub SetTabIndex331(ByVal target As Object, ByVal value As Integer)
            DirectCast(target, System.Windows.Forms.Control).TabIndex = value

        End Sub
        ''' <summary>
        ''' Setting Text on an AutoSize label remeasures and resizes it, so text that grows after
        ''' layout can run over the neighbors to its right.
        ''' </summary>
        Friend Shared Sub SetLabelText311(ByVal target As Object, ByVal value As String)
            DirectCast(target, System.Windows.Forms.Label).Text = value

        End Sub

    End Class

End Class
