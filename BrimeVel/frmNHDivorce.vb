Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports BranoBexDB.Divorce.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents exposes this designer-created layout item to code in the same assembly and
    ''' lets Handles clauses bind to its events.
    ''' </summary>
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Text editor for the defendant's POB value, declared WithEvents so Handles clauses can attach
    ''' to its events.
    ''' </summary>
    Friend WithEvents txtDefendantPOB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem

End Class
