' Stand-in for the DevExpress look and feel: a skin is a name with its colour, and there is no skin
' engine. Also the small DevExpress.Utils types that the designer sets.
Imports System.Drawing.Drawing2D

Namespace DevExpress.Skins

    Public Class SkinManager
        Public Shared ReadOnly Skins As New Dictionary(Of String, Color) From {
            {"DevExpress Style", Color.WhiteSmoke},
            {"Office 2010 Blue", Color.LightSteelBlue},
            {"Office 2010 Black", Color.DimGray}}
        Public Shared FormSkinsEnabled As Boolean

        Public Shared Sub EnableFormSkins()
            FormSkinsEnabled = True
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public Class BonusSkins
        Public Shared Sub Register()
            DevExpress.Skins.SkinManager.Skins("Coffee") = Color.Tan
            DevExpress.Skins.SkinManager.Skins("Liquid Sky") = Color.LightSkyBlue
            DevExpress.Skins.SkinManager.Skins("Pumpkin") = Color.SandyBrown
            DevExpress.Skins.SkinManager.Skins("Valentine") = Color.Pink
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Shared ReadOnly [Default] As New UserLookAndFeel
        Public Property SkinName As String
        Public Event StyleChanged As EventHandler

        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
            RaiseEvent StyleChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [False]
    End Enum

    Public Enum HorzAlignment
        Center
    End Enum

    Public Enum Locations
        Top
    End Enum

    ''' <summary>
    ''' Colours, font and options of one element; they are kept, not painted.
    ''' </summary>
    Public Class AppearanceObject
        Public BackColor, BackColor2, BorderColor, ForeColor As Color
        Public Font As Font
        Public GradientMode As LinearGradientMode
        Public ReadOnly Options As New AppearanceOptions
        Public ReadOnly TextOptions As New TextOptions
    End Class

    Public Class AppearanceOptions
        Public UseBackColor, UseBorderColor, UseFont, UseForeColor, UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public HAlignment As HorzAlignment
    End Class

    ''' <summary>
    ''' The ribbon's images. Their stream is not in form1.resx, so each image is a blank placeholder
    ''' that keeps only its key name.
    ''' </summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize
        Public ImageSize As Size
        Public ImageStream As ImageCollectionStreamer
        Public ReadOnly Images As New ImageKeys

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageCollectionStreamer
    End Class

    Public Class ImageKeys
        Inherits List(Of String)

        Public Sub SetKeyName(index As Integer, name As String)
            Do While Count <= index
                Add("")
            Loop
            Item(index) = name
        End Sub
    End Class

End Namespace
