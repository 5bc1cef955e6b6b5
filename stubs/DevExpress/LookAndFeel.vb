' Stand-in for DevExpress.LookAndFeel, DevExpress.Skins and DevExpress.UserSkins (the DevExpress WinForms
' suite's skin settings). Own code written from the callers: skin names are stored and read back, nothing is painted.

Imports System.ComponentModel

Namespace DevExpress.LookAndFeel

    ''' <summary>Skin settings of a control, a form or the whole application.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean

        Public ReadOnly Property ActiveSkinName As String
            Get
                Return SkinName
            End Get
        End Property

        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    ''' <summary>The application's default skin, placed on a form by the designer.</summary>
    Public Class DefaultLookAndFeel
        Inherits Component

        Private ReadOnly _lookAndFeel As New UserLookAndFeel()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return _lookAndFeel
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        Private Sub New()
        End Sub

        ''' <summary>Skinned form borders: nothing to switch on here.</summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class BonusSkins
        Private Sub New()
        End Sub

        ''' <summary>Extra skins: there are none to register here.</summary>
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
