' Stand-in for DevExpress.XtraBars.Helpers (the DevExpress WinForms suite's skin gallery helper).
' Own code written from the callers. Skins are not painted by the stand-in, so the gallery is left as it is.

Namespace DevExpress.XtraBars.Helpers

    Public NotInheritable Class SkinHelper
        Private Sub New()
        End Sub

        ''' <summary>Would fill the gallery with the available skins; there are none to offer here.</summary>
        Public Shared Sub InitSkinGallery(galleryItem As RibbonGalleryBarItem, useDefaultSkinNames As Boolean)
        End Sub
    End Class

End Namespace
