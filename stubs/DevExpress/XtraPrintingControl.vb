' Stand-in for DevExpress.XtraPrinting.Control.PrintControl (the DevExpress print preview control).
' Own code written from the callers: it paints the pages of the PrintingSystem it is given, one under
' the other at their printed size, and scrolls.

Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraPrinting.Control

    Public Class PrintControl
        Inherits ScrollableControl

        Private Const Gap As Integer = 16
        Private m_ps As PrintingSystemBase

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = SystemColors.AppWorkspace
        End Sub

        Public Property PrintingSystem As PrintingSystemBase
            Get
                Return m_ps
            End Get
            Set(value As PrintingSystemBase)
                m_ps = value
                Dim count As Integer = If(m_ps Is Nothing, 0, m_ps.Pages.Count)
                AutoScrollMinSize = New Size(PagePixels(PageLayout.PageWidth) + 2 * Gap, count * (PagePixels(PageLayout.PageHeight) + Gap) + Gap)
                Invalidate()
            End Set
        End Property

        Private Function PagePixels(hundredths As Single) As Integer
            Using g As Graphics = CreateGraphics()
                Return CInt(hundredths * g.DpiX / 100.0F)
            End Using
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If m_ps Is Nothing Then Return
            Dim g As Graphics = e.Graphics
            Dim pageW As Integer = CInt(PageLayout.PageWidth * g.DpiX / 100.0F)
            Dim pageH As Integer = CInt(PageLayout.PageHeight * g.DpiY / 100.0F)
            Dim left As Integer = Math.Max(Gap, (ClientSize.Width - pageW) \ 2) + AutoScrollPosition.X
            For i As Integer = 0 To m_ps.Pages.Count - 1
                Dim top As Integer = Gap + i * (pageH + Gap) + AutoScrollPosition.Y
                If top > ClientSize.Height OrElse top + pageH < 0 Then Continue For
                Dim state As Drawing2D.GraphicsState = g.Save()
                g.FillRectangle(Brushes.White, left, top, pageW, pageH)
                g.DrawRectangle(Pens.Black, left, top, pageW, pageH)
                g.SetClip(New Rectangle(left, top, pageW, pageH))
                g.TranslateTransform(left, top)
                g.ScaleTransform(g.DpiX / 100.0F, g.DpiY / 100.0F)
                m_ps.DrawPage(g, i)
                g.Restore(state)
            Next
        End Sub
    End Class

End Namespace
