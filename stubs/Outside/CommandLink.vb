' Stand-in for Vista_Api.CommandLink, the outside "command link" button control (a large
' button with a bold title and a description line under it). Written from its callers: the
' designers set Text, Description, FlatStyle and the usual Button members.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Vista_Api
    Public Class CommandLink
        Inherits Button

        Private m_description As String = String.Empty

        Public Sub New()
            MyBase.New()
            Me.TextAlign = ContentAlignment.TopLeft
            Me.Padding = New Padding(8, 6, 8, 6)
        End Sub

        ''' <summary>
        ''' The smaller text drawn under the title.
        ''' </summary>
        Public Property Description() As String
            Get
                Return m_description
            End Get
            Set(value As String)
                m_description = If(value, String.Empty)
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If m_description.Length = 0 Then Return
            ' The title takes the first line; the description fills the rest of the button.
            Dim titleHeight As Integer = TextRenderer.MeasureText(e.Graphics, "Ag", Me.Font).Height
            Dim area As New Rectangle(Me.Padding.Left, Me.Padding.Top + titleHeight + 4,
                                      Me.Width - Me.Padding.Horizontal, Me.Height - Me.Padding.Vertical - titleHeight - 4)
            TextRenderer.DrawText(e.Graphics, m_description, Me.Font, area, SystemColors.GrayText,
                                  TextFormatFlags.WordBreak Or TextFormatFlags.Left Or TextFormatFlags.Top)
        End Sub
    End Class
End Namespace
