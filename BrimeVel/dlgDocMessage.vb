' Shows the message text of a Document that the caller passes in the form's Tag, and lets the user
' print or preview it. Pressing OK with the checkbox ticked sets that document's showMessage to
' False and saves it. If Tag holds no Document when the form is shown, the dialog closes at once.
Imports System.IO
Imports System.Reflection
Imports BranoBexDB

Friend Class dlgDocMessage
    Private m_document As Document = New Document()

    Private Sub cmdOK_Click(sender As Object, e As System.EventArgs) Handles cmdOK.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)

        ' An unticked box means OK only closes, without saving.
        If chkShowMessage.Checked Then
            m_document.showMessage = False
            m_document.Save()
        End If
        Me.Close()
    End Sub

    Private Sub btnPrint_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Pages come from the last link on the printing system and must be built before printing.
        Me.MessagePrintingSystem.Links(Me.MessagePrintingSystem.Links.Count - 1).CreateDocument()
        Me.MessagePrintingSystem.PrintDlg()
    End Sub

    Private Sub btnPrintPreview_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintPreview.ItemClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)

        Using PrintPreview As New frmPrintPreview()
            MessagePrintingSystem.Links(MessagePrintingSystem.Links.Count - 1).CreateDocument()
            ' The preview displays this dialog's own printing system.
            PrintPreview.MyPrintControl.PrintingSystem = MessagePrintingSystem
            PrintPreview.ShowDialog()
        End Using
    End Sub

    Private Sub dlgDocMessage_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    Private Sub dlgDocMessage_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown runs after Load, so this path overrides the one Load set.
        Me.myHelpProvider.HelpNamespace = Path.Combine(My.Application.Info.DirectoryPath, "BranoBex.chm")

        If TypeOf Me.Tag Is Document Then
            m_document = CType(Me.Tag, Document)
            Me.txtMessage.Text = m_document.message
        Else
            Me.Close()
        End If
    End Sub
End Class
