' Edits the notes of one case, which is passed in through the form's Tag and loaded when the form
' is shown. Notes are saved only from the save button or from the prompt when the user closes with
' changed text. Print and preview each build a new link over the same printing system and draw the
' text through one shared handler.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports BranoBexDB

Public Class dlgCaseNotes
    ''' <summary>
    ''' Until Shown replaces it, this is a new case, and the closing check compares against its
    ''' notes.
    ''' </summary>
    Dim m_case As New TLCase

    Private Sub dlgCaseNotes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are checked, so closes for any other reason discard edits without
        ' asking.
        If txtNotes.Text <> m_case.notes And e.CloseReason = CloseReason.UserClosing Then
            Dim rslt As DialogResult = XtraMessageBox.Show("Do you want to save your changes?", "Save Changes?",
                                                          MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Cancel keeps the form open with the edits. No closes the form without saving.
            If rslt = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf rslt = DialogResult.Yes Then
                m_case.notes = txtNotes.Text
                m_case.Save()
            End If
        End If
    End Sub

    Private Sub dlgCaseNotes_Load(sender As Object, e As EventArgs) Handles Me.Load
        myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "TurboLaw.chm")
    End Sub

    Private Sub dlgCaseNotes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If TypeOf Me.Tag Is TLCase Then
            Me.m_case = CType(Me.Tag, TLCase)
            Me.txtNotes.Text = Me.m_case.notes
        End If

        'Offline mode
        If My.Settings.WorkOffline Then
            BarButtonTimestamp.Enabled = False
            txtNotes.Enabled = False
            btnSave.Enabled = False
        End If
    End Sub

    Private Sub CreateDetailArea(sender As Object, e As CreateAreaEventArgs)
        Dim bound As SizeF
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            ' Measures the text wrapped at the text box's width, so the printed block wraps like
            ' the editor.
            bound = g.MeasureString(txtNotes.Text, txtNotes.Font, txtNotes.Width)
        End Using
        Dim TxtBrick As TextBrick = New TextBrick(0, 0, Color.Red, txtNotes.BackColor, txtNotes.ForeColor)
        TxtBrick.Rect = New RectangleF(New PointF(0, 0), bound)
        TxtBrick.Font = txtNotes.Font
        TxtBrick.Text = txtNotes.Text
        e.Graph.DrawBrick(TxtBrick)
    End Sub

    Private Sub BarButtonPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonPrint.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Dim lnk As Link = New Link(NotePrintingSystem)
        AddHandler lnk.CreateDetailArea, AddressOf CreateDetailArea
        ' Building the document runs CreateDetailArea and fills the page before the print dialog
        ' opens.
        lnk.CreateDocument()
        lnk.PrintDlg()
    End Sub

    Private Sub BarButtonPrintPreview_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonPrintPreview.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Dim previewDlg As New frmPrintPreview
        Dim lnk As Link = New Link(NotePrintingSystem)
        AddHandler lnk.CreateDetailArea, AddressOf CreateDetailArea
        lnk.CreateDocument()
        previewDlg.MyPrintControl.PrintingSystem = lnk.PrintingSystem
        previewDlg.ShowDialog()
        previewDlg.Dispose()
    End Sub

    Private Sub BarButtonTimestamp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonTimestamp.ItemClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The new first line makes the text differ from the saved notes, so closing will prompt.
        txtNotes.Text = DateTime.Now.ToString & vbNewLine & vbNewLine & txtNotes.Text
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Copying the text first means the closing check finds no change, so Close below does not
        ' prompt.
        Me.m_case.notes = Me.txtNotes.Text
        Me.m_case.Save()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
