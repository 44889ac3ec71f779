' Stand-in for the DevExpress ribbon (XtraBars): a plain Windows Forms ribbon. The ribbon is a tab
' control whose pages hold their groups side by side, and every item is a button.
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon

Namespace DevExpress.XtraBars

    Public Class ItemClickEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A button that raises ItemClick when it is clicked; a disabled one can't be clicked.
    ''' </summary>
    Public Class BarItem
        Inherits Button
        Public Id As Integer
        Public RibbonStyle As RibbonItemStyles
        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)

        Public Sub New()
            Size = New Size(64, 64)
        End Sub

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>
    ''' A button that drops its gallery down when it is clicked.
    ''' </summary>
    Public Class RibbonGalleryBarItem
        Inherits BarItem
        Public ReadOnly Gallery As New RibbonGallery

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Gallery.Show(Me, New Point(0, Height))
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    <Flags>
    Public Enum RibbonItemStyles
        Large = 1
        SmallWithText = 2
        SmallWithoutText = 4
    End Enum

    Public Enum RibbonControlStyle
        Office2010
    End Enum

    ''' <summary>
    ''' A form with a ribbon and a status bar; while form skins are enabled it takes the current
    ''' skin's colour, and takes it again whenever the skin changes.
    ''' </summary>
    Public Class RibbonForm
        Inherits Form
        Public Ribbon As RibbonControl
        Public StatusBar As RibbonStatusBar
        Public AllowFormGlass As DefaultBoolean

        Public Sub New()
            AddHandler UserLookAndFeel.Default.StyleChanged, AddressOf TakeSkin
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            TakeSkin(Me, e)
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            RemoveHandler UserLookAndFeel.Default.StyleChanged, AddressOf TakeSkin
            MyBase.Dispose(disposing)
        End Sub

        Private Sub TakeSkin(sender As Object, e As EventArgs)
            If SkinManager.FormSkinsEnabled Then TakeColour(Me, SkinManager.Skins(UserLookAndFeel.Default.SkinName))
        End Sub

        Private Shared Sub TakeColour(control As Control, colour As Color)
            control.BackColor = colour
            If TypeOf control Is DataGridView Then DirectCast(control, DataGridView).BackgroundColor = colour
            For Each child As Control In control.Controls
                TakeColour(child, colour)
            Next
        End Sub
    End Class

    Public Class RibbonControl
        Inherits TabControl
        Implements ISupportInitialize
        Public ApplicationButtonText As String
        Public ReadOnly ExpandCollapseItem As New BarItem
        Public Images As ImageCollection
        Public ReadOnly Items As New List(Of BarItem)
        Public MaxItemId As Integer
        Public RibbonStyle As RibbonControlStyle
        Public StatusBar As RibbonStatusBar

        Public ReadOnly Property Pages As TabPageCollection
            Get
                Return TabPages
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A ribbon tab whose groups stand side by side.
    ''' </summary>
    Public Class RibbonPage
        Inherits TabPage
        Private ReadOnly Row As New FlowLayoutPanel With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(Row)
        End Sub

        Public ReadOnly Property Groups As ControlCollection
            Get
                Return Row.Controls
            End Get
        End Property
    End Class

    Public Class RibbonPageGroup
        Inherits FlowLayoutPanel
        Public ShowCaptionButton As Boolean

        Public Sub New()
            AutoSize = True
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property ItemLinks As ControlCollection
            Get
                Return Controls
            End Get
        End Property
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip
        Public Ribbon As RibbonControl
    End Class

    ''' <summary>
    ''' The drop-down list of a gallery item; the layout settings are kept, not used.
    ''' </summary>
    Public Class RibbonGallery
        Inherits ContextMenuStrip
        Public AllowHoverImages, FixedHoverImageSize As Boolean
        Public ColumnCount, RowCount As Integer
        Public ImageSize As Size
        Public ItemImageLocation As Locations
        Public ReadOnly Appearance As New GalleryAppearances
    End Class

    Public Class GalleryAppearances
        Public ReadOnly ItemCaptionAppearance As New StateAppearances
    End Class

    Public Class StateAppearances
        Public ReadOnly Normal As New AppearanceObject
    End Class

End Namespace

Namespace DevExpress.XtraBars.Helpers

    Public Class SkinHelper
        ''' <summary>
        ''' Lists every skin SkinManager knows in the gallery; picking one makes it the current skin,
        ''' and the current one is checked whenever the gallery opens. form1 passes True for
        ''' useBonusSkins, and BonusSkins.Register has put those among the known skins already.
        ''' </summary>
        Public Shared Sub InitSkinGallery(galleryItem As RibbonGalleryBarItem, useBonusSkins As Boolean)
            For Each skinName In SkinManager.Skins.Keys
                Dim name = skinName
                galleryItem.Gallery.Items.Add(name, Nothing, Sub() UserLookAndFeel.Default.SetSkinStyle(name))
            Next
            AddHandler galleryItem.Gallery.Opening,
                Sub()
                    For Each item As ToolStripMenuItem In galleryItem.Gallery.Items
                        item.Checked = item.Text = UserLookAndFeel.Default.SkinName
                    Next
                End Sub
        End Sub
    End Class

End Namespace
