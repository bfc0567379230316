' Stand-in for the DevExpress controls the program uses (XtraTab tab control, ImageSlider,
' ProgressBarControl), built on the WinForms TabControl, PictureBox and ProgressBar.
Imports System.Collections.ObjectModel

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum
End Namespace

Namespace DevExpress.Utils.Drawing
    ' Values 0..8 place the image at a corner, edge or the centre (row * 3 + column).
    Public Enum ImageLayoutMode
        TopLeft = 0
        TopCenter = 1
        TopRight = 2
        MiddleLeft = 3
        MiddleCenter = 4
        MiddleRight = 5
        BottomLeft = 6
        BottomCenter = 7
        BottomRight = 8
        Stretch = 9
        ZoomInside = 10
        ZoomOutside = 11
        StretchHorizontal = 12
        StretchVertical = 13
        Squeeze = 14
        [Default] = 15
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraTab
    Public Enum TabHeaderLocation
        Top
        Left
        Bottom
        Right
    End Enum

    Public Enum TabOrientation
        [Default]
        Horizontal
        Vertical
    End Enum

    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Private enabledValue As Boolean = True
        ''' <summary>
        ''' Only stored: the page header shows no image, unlike DevExpress, which draws Image in the
        ''' tab header.
        ''' </summary>
        Public Property Image As Image

        ' A disabled page keeps its header but cannot be selected.
        Public Property PageEnabled As Boolean
            Get
                Return enabledValue
            End Get
            Set(value As Boolean)
                enabledValue = value
                Enabled = value
            End Set
        End Property
    End Class

    Public Class XtraTabPageCollection
        Inherits TabControl.TabPageCollection
        Public Sub New(owner As TabControl)
            MyBase.New(owner)
        End Sub
        Default Public Shadows ReadOnly Property Item(index As Integer) As XtraTabPage
            Get
                Return TryCast(MyBase.Item(index), XtraTabPage)
            End Get
        End Property
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Private pages As XtraTabPageCollection
        Private lastPage As XtraTabPage
        Private headerLoc As TabHeaderLocation
        Private Shared ReadOnly aligns As TabAlignment() = {TabAlignment.Top, TabAlignment.Left, TabAlignment.Bottom, TabAlignment.Right}
        Public Property HeaderOrientation As TabOrientation
        ''' <summary>
        ''' ShowTabHeader, HeaderOrientation and PaintStyleName are only kept; setting ShowTabHeader
        ''' to False still shows the headers, whereas DevExpress hides them.
        ''' </summary>
        Public Property ShowTabHeader As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
        Public Property PaintStyleName As String = ""
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Event SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs)

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                If pages Is Nothing Then pages = New XtraTabPageCollection(Me)
                Return pages
            End Get
        End Property

        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return headerLoc
            End Get
            Set(value As TabHeaderLocation)
                headerLoc = value
                Alignment = aligns(value)
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabCount Then
                    Dim p = TabPages(value)
                    If p IsNot Nothing AndAlso Not p.PageEnabled Then Return
                End If
                SelectedIndex = value
                CheckPage()
            End Set
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTabPageIndex = TabPages.IndexOf(value)
            End Set
        End Property

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            Dim p = TryCast(e.TabPage, XtraTabPage)
            If p IsNot Nothing AndAlso Not p.PageEnabled Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub

        ' The first page added becomes the selected one without raising SelectedPageChanged.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If lastPage Is Nothing Then lastPage = SelectedTabPage
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            CheckPage()
        End Sub

        ' Raises SelectedPageChanged once per real change of the selected page.
        Private Sub CheckPage()
            Dim p = SelectedTabPage
            If p Is lastPage Then Return
            Dim prev = lastPage
            lastPage = p
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, p))
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    ' Images of an ImageSlider; every change makes the slider show its current image again.
    Public Class SliderImageCollection
        Inherits Collection(Of Image)
        Private ReadOnly owner As ImageSlider
        Public Sub New(owner As ImageSlider)
            Me.owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Image)
            MyBase.InsertItem(index, item)
            owner.UpdateImage()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As Image)
            MyBase.SetItem(index, item)
            owner.UpdateImage()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            owner.UpdateImage()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.UpdateImage()
        End Sub
    End Class

    ' Shows one image of Images at a time; SlideNext / SlidePrev move through them.
    Public Class ImageSlider
        Inherits PictureBox
        Private index As Integer = -1
        Private layoutValue As DevExpress.Utils.Drawing.ImageLayoutMode = DevExpress.Utils.Drawing.ImageLayoutMode.Default
        Public ReadOnly Property Images As SliderImageCollection
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        ''' <summary>
        ''' AnimationTime and ScrollButtonFadeAnimationTime are never read: images change at once
        ''' and no scroll buttons are drawn, unlike the animated DevExpress slider with its own
        ''' navigation buttons.
        ''' </summary>
        Public Property AnimationTime As Integer = 700
        Public Property ScrollButtonFadeAnimationTime As Integer = 400

        Public Sub New()
            Images = New SliderImageCollection(Me)
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        ' Index of the image shown, -1 when there are no images.
        Public ReadOnly Property CurrentImageIndex As Integer
            Get
                Return index
            End Get
        End Property

        Public ReadOnly Property CurrentImage As Image
            Get
                Return If(index < 0, Nothing, Images(index))
            End Get
        End Property

        Public Property LayoutMode As DevExpress.Utils.Drawing.ImageLayoutMode
            Get
                Return layoutValue
            End Get
            Set(value As DevExpress.Utils.Drawing.ImageLayoutMode)
                layoutValue = value
                ' Only TopLeft, MiddleCenter and Stretch get their own PictureBox mode; every
                ' other layout, corners and edges included, zooms the image, where DevExpress
                ' places it at that corner or edge.
                Select Case value
                    Case DevExpress.Utils.Drawing.ImageLayoutMode.TopLeft : SizeMode = PictureBoxSizeMode.Normal
                    Case DevExpress.Utils.Drawing.ImageLayoutMode.MiddleCenter : SizeMode = PictureBoxSizeMode.CenterImage
                    Case DevExpress.Utils.Drawing.ImageLayoutMode.Stretch : SizeMode = PictureBoxSizeMode.StretchImage
                    Case Else : SizeMode = PictureBoxSizeMode.Zoom
                End Select
            End Set
        End Property

        Public Sub SlideNext()
            If index < Images.Count - 1 Then index += 1 : UpdateImage()
        End Sub

        Public Sub SlidePrev()
            If index > 0 Then index -= 1 : UpdateImage()
        End Sub

        ' Keeps the index inside the collection and shows the image at it.
        Friend Sub UpdateImage()
            index = Math.Min(Math.Max(index, 0), Images.Count - 1)
            Image = CurrentImage
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemProgressBar
        Private ReadOnly owner As ProgressBar
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Sub New(owner As ProgressBar)
            Me.owner = owner
        End Sub
        Public Property Maximum As Integer
            Get
                Return owner.Maximum
            End Get
            Set(value As Integer)
                owner.Maximum = value
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return owner.Minimum
            End Get
            Set(value As Integer)
                owner.Minimum = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    ' Setting Text or EditValue to a number moves the bar, clamped to Minimum..Maximum.
    Public Class ProgressBarControl
        Inherits ProgressBar
        Public ReadOnly Property Properties As Repository.RepositoryItemProgressBar

        Public Sub New()
            Properties = New Repository.RepositoryItemProgressBar(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Dim n As Double = 0
                If v IsNot Nothing Then Double.TryParse(v.ToString(), n)
                Value = CInt(Math.Min(Math.Max(n, Minimum), Maximum))
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Value.ToString()
            End Get
            Set(v As String)
                EditValue = v
            End Set
        End Property
    End Class
End Namespace
