Public Class frmText

    ' The caller fills rtxtText (plain text or RTF) and the caption, then shows this as an MDI child.

End Class
