Partial Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

End Class
