' Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): only the members this program
' calls, built on the WinForms controls that do the work. Styles and palette settings are stored;
' those that set a control's own background colour or image are applied to it.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

#Region "Enums and event args"
    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        All = 15
    End Enum

    Public Enum PaletteRelativeAlign
        Near
        Center
        Far
    End Enum

    Public Enum PaletteRelativeEdgeAlign
        Near
        Far
    End Enum

    Public Enum PaletteBackStyle
        ControlClient
        PanelClient
        TrackBarContainer
        CustomEmphasised1
    End Enum

    Public Enum PaletteBorderStyle
        ControlClient
        CustomEmphasised1
    End Enum

    Public Enum ButtonStyle
        Standalone
        LowProfile
        Custom2
    End Enum

    Public Enum LabelStyle
        NormalControl
        BoldControl
        ItalicControl
        NormalPanel
    End Enum

    Public Enum PaletteButtonStyle
        Standalone
        LowProfile
    End Enum

    Public Enum PaletteButtonSpecStyle
        Generic
        Close
        PinVertical
        PinHorizontal
    End Enum

    Public Enum VisualOrientation
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum PaletteTextTrim
        Character
        Word
        EllipsisWord
        EllipsisPath
    End Enum

    Public Enum PaletteColorStyle
        Solid
        Switch25
    End Enum

    Public Enum PaletteTrackBarSize
        Small
        Medium
        Large
    End Enum

    Public Class ColorEventArgs
        Inherits EventArgs
        Public ReadOnly Property Color As Color

        Public Sub New(color As Color)
            Me.Color = color
        End Sub
    End Class

    ' Raised before the colour button drops down; setting Cancel stops the colour choice.
    Public Class ContextPositionMenuArgs
        Inherits CancelEventArgs
    End Class
#End Region

#Region "Palette and content values"
    ' Background of a state. Color1 (or Color2 when Color1 is empty) becomes the target's BackColor;
    ' an empty pair resets it. Image becomes the target's BackgroundImage.
    Public Class PaletteBack
        Private ReadOnly target As Control
        Private c1, c2 As Color
        Private img As Image
        ''' <summary>
        ''' ColorAngle and ColorStyle are only kept: the control gets one flat colour, whereas
        ''' Krypton can paint a gradient from Color1 to Color2 at that angle, as ColorStyle chooses.
        ''' </summary>
        Public Property ColorAngle As Single
        Public Property ColorStyle As PaletteColorStyle

        Friend Sub New(target As Control)
            Me.target = target
        End Sub

        Public Property Color1 As Color
            Get
                Return c1
            End Get
            Set(value As Color)
                c1 = value
                Apply()
            End Set
        End Property

        Public Property Color2 As Color
            Get
                Return c2
            End Get
            Set(value As Color)
                c2 = value
                Apply()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                If target IsNot Nothing Then target.BackgroundImage = value
            End Set
        End Property

        Private Sub Apply()
            If target IsNot Nothing Then target.BackColor = If(c1.IsEmpty, c2, c1)
        End Sub
    End Class

    Public Class PaletteBorder
        ''' <summary>
        ''' No border is drawn from DrawBorders or Width; Krypton draws only the chosen edges, at
        ''' that width.
        ''' </summary>
        Public Property DrawBorders As PaletteDrawBorders = PaletteDrawBorders.All
        Public Property Width As Integer = 1
    End Class

    Public Class PaletteText
        Public Property TextH As PaletteRelativeAlign
        Public Property TextV As PaletteRelativeAlign
        Public Property Trim As PaletteTextTrim
        Public Property ImageH As PaletteRelativeAlign
    End Class

    Public Class PaletteContent
        Public ReadOnly Property ShortText As New PaletteText
        Public ReadOnly Property Image As New PaletteText
    End Class

    ' StateCommon / StateNormal. Back and Image apply to the owner control; the Header, HeaderPrimary
    ' and ComboBox parts apply to the part given as subTarget (none for the form's title bar).
    Public Class PaletteState
        Private ReadOnly target As Control
        Private img As Image
        Public ReadOnly Property Back As PaletteBack
        Public ReadOnly Property Border As New PaletteBorder
        Public ReadOnly Property Content As New PaletteContent
        Public ReadOnly Property ShortText As New PaletteText
        Public ReadOnly Property Header As PaletteState
        Public ReadOnly Property HeaderPrimary As PaletteState
        Public ReadOnly Property ComboBox As PaletteState
        Public ReadOnly Property Item As PaletteState

        Friend Sub New(target As Control, Optional subTarget As Control = Nothing, Optional nested As Boolean = False)
            Me.target = target
            Back = New PaletteBack(target)
            If nested Then Return
            Header = New PaletteState(subTarget, Nothing, True)
            HeaderPrimary = New PaletteState(subTarget, Nothing, True)
            ComboBox = New PaletteState(subTarget, Nothing, True)
            Item = New PaletteState(Nothing, Nothing, True)
        End Sub

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                If target IsNot Nothing Then target.BackgroundImage = value
            End Set
        End Property
    End Class

    ' Values / ValuesPrimary: Text and Heading are the text target's Text, Image goes to the image
    ' target (a Label or a button), Description to the description target when there is one.
    Public Class ContentValues
        Private ReadOnly textTarget, imageTarget, descTarget As Control
        Private img As Image
        Private desc As String = ""

        Friend Sub New(textTarget As Control, imageTarget As Control, Optional descTarget As Control = Nothing)
            Me.textTarget = textTarget
            Me.imageTarget = imageTarget
            Me.descTarget = descTarget
        End Sub

        Public Property Text As String
            Get
                Return textTarget.Text
            End Get
            Set(value As String)
                textTarget.Text = value
            End Set
        End Property

        Public Property Heading As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return desc
            End Get
            Set(value As String)
                desc = value
                If descTarget IsNot Nothing Then descTarget.Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                If TypeOf imageTarget Is ButtonBase Then
                    DirectCast(imageTarget, ButtonBase).Image = value
                ElseIf TypeOf imageTarget Is Label Then
                    DirectCast(imageTarget, Label).Image = value
                End If
            End Set
        End Property
    End Class
#End Region

#Region "Button specs"
    ' A small button shown on its owner (header, header group, combo box, text box).
    Public Class ButtonSpec
        Inherits Component
        Private txt As String = ""
        Private img As Image
        Private kind As PaletteButtonSpecStyle
        Private shown As Boolean = True
        Private active As Boolean = True
        Friend Button As Button
        Public Property Style As PaletteButtonStyle
        ''' <summary>
        ''' Edge is not read and every spec button sits at the owner's right end, whereas in Krypton
        ''' Near puts it at the near edge and Far at the far one.
        ''' </summary>
        Public Property Edge As PaletteRelativeEdgeAlign
        Public Property UniqueName As String = ""
        Public Event Click As EventHandler

        Public Property Text As String
            Get
                Return txt
            End Get
            Set(value As String)
                txt = value
                UpdateButton()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                UpdateButton()
            End Set
        End Property

        Public Property Type As PaletteButtonSpecStyle
            Get
                Return kind
            End Get
            Set(value As PaletteButtonSpecStyle)
                kind = value
                UpdateButton()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                UpdateButton()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return active
            End Get
            Set(value As Boolean)
                active = value
                UpdateButton()
            End Set
        End Property

        ' Raises Click, as a click on the shown button does.
        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub UpdateButton()
            If Button Is Nothing Then Return
            Button.Image = img
            If img IsNot Nothing OrElse txt <> "" Then
                Button.Text = txt
            ElseIf kind = PaletteButtonSpecStyle.Close Then
                Button.Text = "X"
            ElseIf kind = PaletteButtonSpecStyle.PinVertical Then
                Button.Text = "|"
            ElseIf kind = PaletteButtonSpecStyle.PinHorizontal Then
                Button.Text = "-"
            Else
                Button.Text = ""
            End If
            Button.Visible = shown
            Button.Enabled = active
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpec
    End Class

    ' ButtonSpecs of a control: each added spec gets a small button at the owner's right end,
    ' docked, or (with a right gap, for the combo box arrow) placed left of the gap.
    Public Class ButtonSpecCollection
        Inherits Collection(Of ButtonSpec)
        Private ReadOnly owner As Control
        Private ReadOnly rightGap As Integer

        Friend Sub New(owner As Control, Optional rightGap As Integer = -1)
            Me.owner = owner
            Me.rightGap = rightGap
            If rightGap >= 0 Then AddHandler owner.SizeChanged, Sub() Arrange()
        End Sub

        Public Sub AddRange(specs() As ButtonSpec)
            For Each spec As ButtonSpec In specs
                Add(spec)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ButtonSpec)
            MyBase.InsertItem(index, item)
            Dim b As New SpecButton With {.Width = 22, .TabStop = False, .Tag = item, .BackColor = SystemColors.Control}
            If rightGap < 0 Then b.Dock = DockStyle.Right
            AddHandler b.Click, Sub() item.PerformClick()
            item.Button = b
            item.UpdateButton()
            owner.Controls.Add(b)
            If rightGap >= 0 Then Arrange()
        End Sub

        Private Sub Arrange()
            Dim x As Integer = owner.ClientSize.Width - rightGap
            For Each spec As ButtonSpec In Me
                x -= spec.Button.Width
                spec.Button.SetBounds(x, 1, spec.Button.Width, owner.ClientSize.Height - 2)
            Next
        End Sub

        ' Paints its own text and image, centred, so that they also show at small heights.
        Private Class SpecButton
            Inherits Button

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                e.Graphics.Clear(BackColor)
                If Image IsNot Nothing Then
                    e.Graphics.DrawImage(Image, (Width - Image.Width) \ 2, (Height - Image.Height) \ 2, Image.Width, Image.Height)
                End If
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            End Sub
        End Class
    End Class
#End Region

#Region "Form, buttons and simple controls"
    Public Class KryptonForm
        Inherits Form
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Private načteno, vLoad As Boolean, odloženo As Boolean?

        ' Mono re-creates the window when ShowInTaskbar changes and then raises Load again; done
        ' inside Load, the re-creation leaves X11 messages for the old window. So Load runs once, as
        ' on Windows, and a change made during Load is applied just after it.
        Protected Overrides Sub OnLoad(e As EventArgs)
            If načteno Then Exit Sub
            načteno = True : vLoad = True
            MyBase.OnLoad(e)
            vLoad = False
            If odloženo.HasValue Then BeginInvoke(New Action(Sub() If odloženo.HasValue Then ShowInTaskbar = odloženo.Value))
        End Sub

        Public Shadows Property ShowInTaskbar As Boolean
            Get
                ' During Load this returns the pending value although the window has not changed
                ' yet; a WinForms Form applies the setting at once.
                Return If(odloženo, MyBase.ShowInTaskbar)
            End Get
            Set(value As Boolean)
                If vLoad Then odloženo = value : Exit Property
                odloženo = Nothing
                MyBase.ShowInTaskbar = value
            End Set
        End Property
    End Class

    Public Class KryptonButton
        Inherits Button
        Public Property ButtonStyle As ButtonStyle
        Public ReadOnly Property Values As New ContentValues(Me, Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub
    End Class

    ' Clicking opens the KryptonContextMenu below the button.
    Public Class KryptonDropButton
        Inherits KryptonButton
        Public Property KryptonContextMenu As KryptonContextMenu
        Public Property Splitter As Boolean = True

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ' The menu opens on every click and Splitter is never read; in Krypton, with Splitter
            ' on, only the arrow part opens the menu, while the main part just raises Click.
            If KryptonContextMenu IsNot Nothing Then KryptonContextMenu.Show(Me, PointToScreen(New Point(0, Height)))
        End Sub
    End Class

    ' Clicking raises DropDown, then lets the user pick a colour in a ColorDialog. A new
    ' SelectedColor (from the dialog or from code) raises SelectedColorChanged.
    Public Class KryptonColorButton
        Inherits KryptonButton
        Private selected As Color = Color.Black
        Public Property SelectedRect As Rectangle
        Public Property Splitter As Boolean = True
        Public Event DropDown(sender As Object, e As ContextPositionMenuArgs)
        Public Event SelectedColorChanged(sender As Object, e As ColorEventArgs)

        Public Property SelectedColor As Color
            Get
                Return selected
            End Get
            Set(value As Color)
                If value.ToArgb() = selected.ToArgb() AndAlso value.IsEmpty = selected.IsEmpty Then Return
                selected = value
                Invalidate()
                RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(value))
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Dim args As New ContextPositionMenuArgs
            RaiseEvent DropDown(Me, args)
            If args.Cancel Then Return
            Using dlg As New ColorDialog With {.Color = selected}
                If dlg.ShowDialog() = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using b As New SolidBrush(selected)
                e.Graphics.FillRectangle(b, SelectedRect)
            End Using
        End Sub
    End Class

    Public Class KryptonCheckButton
        Inherits CheckBox
        Public Property ButtonStyle As ButtonStyle
        Public ReadOnly Property Values As New ContentValues(Me, Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)

        Public Sub New()
            Appearance = Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox
        Public Property LabelStyle As LabelStyle
        Public ReadOnly Property Values As New ContentValues(Me, Me)

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton
        Public ReadOnly Property Values As New ContentValues(Me, Me)

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class KryptonLabel
        Inherits Label
        Public Property LabelStyle As LabelStyle
        Public Property Orientation As VisualOrientation
        Public ReadOnly Property Values As New ContentValues(Me, Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        ''' <summary>
        ''' With no target, settings under StateNormal reach no control, whereas Krypton applies
        ''' them while the label is in its normal state.
        ''' </summary>
        Public ReadOnly Property StateNormal As New PaletteState(Nothing)

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    ' LinkClicked is raised with plain EventArgs.
    Public Class KryptonLinkLabel
        Inherits LinkLabel
        Public ReadOnly Property Values As New ContentValues(Me, Me)
        Public Shadows Event LinkClicked As EventHandler

        Public Sub New()
            AutoSize = True
        End Sub

        Protected Overrides Sub OnLinkClicked(e As LinkLabelLinkClickedEventArgs)
            MyBase.OnLinkClicked(e)
            RaiseEvent LinkClicked(Me, e)
        End Sub
    End Class

    ' The spec buttons sit left of the drop-down arrow.
    Public Class KryptonComboBox
        Inherits ComboBox
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me, SystemInformation.VerticalScrollBarWidth + 2)
        Public ReadOnly Property StateCommon As New PaletteState(Me, Me)
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
    End Class

    Public Class KryptonMaskedTextBox
        Inherits MaskedTextBox
    End Class

    Public Class KryptonNumericUpDown
        Inherits NumericUpDown
    End Class

    Public Class KryptonListBox
        Inherits ListBox
    End Class

    Public Class KryptonTreeView
        Inherits TreeView
        Public Property BackStyle As PaletteBackStyle
        Public Shadows Property BorderStyle As PaletteBorderStyle
        Public Property ItemStyle As ButtonStyle
    End Class

    ' Keeps the size it is given, where a WinForms TrackBar sizes itself.
    Public Class KryptonTrackBar
        Inherits TrackBar
        Public Property BackStyle As PaletteBackStyle
        Public Property DrawBackground As Boolean = True
        Public Property TrackBarSize As PaletteTrackBarSize = PaletteTrackBarSize.Medium

        Public Sub New()
            AutoSize = False
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Public ReadOnly Property StateCommon As New PaletteState(Me)
    End Class

    ' A thin line (its Size sets the thickness).
    Public Class KryptonBorderEdge
        Inherits Control
        Public Property Orientation As Orientation

        Public Sub New()
            BackColor = SystemColors.ControlDark
        End Sub
    End Class
#End Region

#Region "Containers"
    ' A bordered group whose children go into Panel. Paint of the visible Panel raises the
    ' group's Paint, and invalidating the group repaints the Panel.
    Public Class KryptonGroup
        Inherits Panel
        Public ReadOnly Property Panel As New System.Windows.Forms.Panel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property StateCommon As New PaletteState(Me)

        Public Sub New()
            BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Controls.Add(Panel)
            AddHandler Panel.Paint, Sub(s, e) OnPaint(e)
        End Sub

        Protected Overrides Sub OnInvalidated(e As InvalidateEventArgs)
            MyBase.OnInvalidated(e)
            Panel.Invalidate()
        End Sub
    End Class

    Public Class KryptonGroupBox
        Inherits GroupBox
        Public ReadOnly Property Panel As New System.Windows.Forms.Panel With {.Dock = DockStyle.Fill}
        ''' <summary>
        ''' With no image or description target, Values.Image and Values.Description are only
        ''' stored, while Krypton shows both in the group box caption.
        ''' </summary>
        Public ReadOnly Property Values As New ContentValues(Me, Nothing)
        Public Property CaptionStyle As LabelStyle
        Public Property GroupBackStyle As PaletteBackStyle

        Public Sub New()
            Controls.Add(Panel)
        End Sub
    End Class

    ' A caption strip: heading (with image) on the left, description and spec buttons on the right.
    Public Class KryptonHeader
        Inherits Panel
        Friend ReadOnly Caption As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft,
            .ImageAlign = ContentAlignment.MiddleLeft, .AutoEllipsis = True}
        Private ReadOnly descLabel As New Label With {.Dock = DockStyle.Right, .AutoSize = True, .TextAlign = ContentAlignment.MiddleRight}
        Public ReadOnly Property Values As New ContentValues(Me, Caption, descLabel)
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)

        Public Sub New()
            Caption.Font = New Font(Font, FontStyle.Bold)
            Controls.Add(Caption)
            Controls.Add(descLabel)
            Height = 30
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Caption IsNot Nothing Then Caption.Text = Text
        End Sub
    End Class

    ' A bordered group with a primary caption strip (heading and spec buttons), an optional
    ' secondary strip and a Panel for the children.
    Public Class KryptonHeaderGroup
        Inherits Panel
        Private ReadOnly primary As New KryptonHeader With {.Dock = DockStyle.Top, .Height = 26}
        Private ReadOnly secondary As New KryptonHeader With {.Dock = DockStyle.Bottom, .Height = 22, .Visible = False}
        Private secondaryPosition As VisualOrientation = VisualOrientation.Bottom
        Private secondaryVisible As Boolean
        Public ReadOnly Property Panel As New System.Windows.Forms.Panel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property ValuesPrimary As New ContentValues(Me, primary.Caption)
        Public ReadOnly Property ValuesSecondary As ContentValues = secondary.Values
        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection = primary.ButtonSpecs
        Public ReadOnly Property StateCommon As New PaletteState(Me, primary)

        Public Sub New()
            BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Controls.Add(Panel)
            Controls.Add(secondary)
            Controls.Add(primary)
        End Sub

        Public Property HeaderVisibleSecondary As Boolean
            Get
                Return secondaryVisible
            End Get
            Set(value As Boolean)
                secondaryVisible = value
                secondary.Visible = value
            End Set
        End Property

        Public Property HeaderPositionSecondary As VisualOrientation
            Get
                Return secondaryPosition
            End Get
            Set(value As VisualOrientation)
                secondaryPosition = value
                secondary.Dock = If(value = VisualOrientation.Top, DockStyle.Top, DockStyle.Bottom)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If primary IsNot Nothing Then primary.Text = Text
        End Sub
    End Class
#End Region

#Region "Context menu"
    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
        Friend MustOverride Sub AddTo(items As ToolStripItemCollection)
    End Class

    Public Class KryptonContextMenuCollection
        Inherits Collection(Of KryptonContextMenuItemBase)

        Public Sub AddRange(items() As KryptonContextMenuItemBase)
            For Each item As KryptonContextMenuItemBase In items
                Add(item)
            Next
        End Sub
    End Class

    ' Shows its items in a ContextMenuStrip built afresh on each Show.
    Public Class KryptonContextMenu
        Inherits Component
        Private strip As ContextMenuStrip
        Public ReadOnly Property Items As New KryptonContextMenuCollection

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Show(caller As Object)
            Show(caller, Control.MousePosition)
        End Sub

        Public Sub Show(caller As Object, screenPt As Point)
            If strip Is Nothing Then
                strip = New ContextMenuStrip
                ' Disposed at exit: a shown menu left to the finalizer can crash Mono.
                AddHandler Application.ApplicationExit, Sub() strip.Dispose()
            End If
            For i As Integer = strip.Items.Count - 1 To 0 Step -1
                strip.Items(i).Dispose()
            Next
            strip.Items.Clear()
            For Each item As KryptonContextMenuItemBase In Items
                item.AddTo(strip.Items)
            Next
            strip.Show(screenPt)
        End Sub
    End Class

    ' A disabled, bold title line.
    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase
        Public Property Text As String = ""
        Public Property ExtraText As String = ""

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            Dim title As New ToolStripMenuItem(If(ExtraText = "", Text, Text & "  " & ExtraText)) With {.Enabled = False}
            title.Font = New Font(title.Font, FontStyle.Bold)
            items.Add(title)
        End Sub
    End Class

    ' A group of items shown in the menu in order.
    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
        Public ReadOnly Property Items As New KryptonContextMenuCollection

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            For Each item As KryptonContextMenuItemBase In Me.Items
                item.AddTo(items)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase
        Public Property Text As String = ""
        Public Property Image As Image
        Public Event Click As EventHandler

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            items.Add(New ToolStripMenuItem(Text, Image, Sub() PerformClick()))
        End Sub
    End Class

    ' A grid of the ImageList images (LineItems per row). Clicking one closes the menu and sets
    ' SelectedIndex; a new SelectedIndex (also from code) raises SelectedIndexChanged.
    Public Class KryptonContextMenuImageSelect
        Inherits KryptonContextMenuItemBase
        Private selected As Integer = -1
        Public Property ImageList As ImageList
        Public Property ImageIndexStart As Integer
        Public Property ImageIndexEnd As Integer = -1
        Public Property LineItems As Integer = 5
        Public Event SelectedIndexChanged As EventHandler

        Public Property SelectedIndex As Integer
            Get
                Return selected
            End Get
            Set(value As Integer)
                If value = selected Then Return
                selected = value
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            If ImageList Is Nothing Then Return
            Dim last As Integer = ImageList.Images.Count - 1
            If ImageIndexEnd >= 0 AndAlso ImageIndexEnd < last Then last = ImageIndexEnd
            Dim cell As Size = ImageList.ImageSize + New Size(8, 8)
            Dim columns As Integer = Math.Max(1, LineItems)
            Dim rows As Integer = Math.Max(1, (last - ImageIndexStart + columns) \ columns)
            Dim area As New Size(columns * cell.Width, rows * cell.Height)
            Dim grid As New FlowLayoutPanel With {.Size = area, .MinimumSize = area, .Margin = Padding.Empty}
            Dim host As New ToolStripControlHost(grid)
            For i As Integer = ImageIndexStart To last
                Dim index As Integer = i
                Dim b As New Button With {.Size = cell, .Margin = Padding.Empty, .Image = ImageList.Images(i),
                    .FlatStyle = FlatStyle.Flat, .TabStop = False}
                b.FlatAppearance.BorderSize = 0
                AddHandler b.Click, Sub()
                                        Dim menu As ToolStripDropDown = TryCast(host.Owner, ToolStripDropDown)
                                        If menu IsNot Nothing Then menu.Close()
                                        SelectedIndex = index
                                    End Sub
                grid.Controls.Add(b)
            Next
            items.Add(host)
        End Sub
    End Class
#End Region

#Region "Dialogs and components"
    Public NotInheritable Class KryptonMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String, Optional caption As String = "",
                                    Optional buttons As MessageBoxButtons = MessageBoxButtons.OK,
                                    Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    ' A modal prompt; returns the entered text, or "" on Cancel.
    Public NotInheritable Class KryptonInputBox
        Private Sub New()
        End Sub

        Public Shared Function Show(prompt As String, Optional caption As String = "", Optional defaultResponse As Object = "") As String
            Using f As New Form With {.Text = caption, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False,
                    .MaximizeBox = False, .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterScreen,
                    .ClientSize = New Size(360, 125)}
                Dim box As New TextBox With {.Text = CStr(defaultResponse), .Location = New Point(10, 60), .Width = 340}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(194, 90)}
                Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(275, 90)}
                f.Controls.AddRange(New Control() {New Label With {.Text = prompt, .Location = New Point(10, 10), .Size = New Size(340, 45)}, box, ok, cancel})
                f.AcceptButton = ok
                f.CancelButton = cancel
                Return If(f.ShowDialog() = DialogResult.OK, box.Text, "")
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Holds no settings and changes nothing; Krypton's manager picks the global palette that all
    ''' Krypton controls paint with.
    ''' </summary>
    Public Class KryptonManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Holds no colours or styles; Krypton's palette component carries custom palette values that
    ''' controls can be pointed at.
    ''' </summary>
    Public Class KryptonPalette
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Does nothing and has no CheckButtons list, so KryptonCheckButtons are not kept to one
    ''' checked at a time, as a Krypton check set keeps them.
    ''' </summary>
    Public Class KryptonCheckSet
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
#End Region

End Namespace
