' Prints a block of text by splitting it on newlines into a shared queue and then starting a print
' job. The page handler draws queued lines down the page, removing each one once it is drawn. When
' the next line would overrun the page, the handler requests another page and leaves that line
' queued for it.
Imports System.Drawing.Printing

Namespace My
Public Class Printer

    Private Shared Lines As New Queue(Of String)
    Private Shared _myfont As New Font(SystemFonts.DefaultFont.FontFamily, 0.12F, FontStyle.Regular, GraphicsUnit.Inch)
    Private Shared prn As New PrintDocument()

    Shared Sub New()
        ' The shared constructor attaches the handler once, for the single shared document.
        AddHandler prn.PrintPage, AddressOf PrintPageHandler
    End Sub

    Public Shared Sub Print(ByVal text As String)
        For Each s As String In text.Split({Environment.NewLine}, StringSplitOptions.None)
            Lines.Enqueue(s)
        Next
        prn.Print()
    End Sub

    Private Shared Sub PrintPageHandler(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim stringFormat As New StringFormat()
        Dim y As Single = e.PageSettings.HardMarginY
        While Lines.Count > 0
            Dim s As String = Lines.Peek()
            Dim rect As New RectangleF(e.PageSettings.HardMarginX, y, e.PageBounds.Width - (e.PageSettings.HardMarginX * 2), e.PageBounds.Height - (e.PageSettings.HardMarginY * 2))
            Dim stringSize As SizeF = e.Graphics.MeasureString(s, _myfont, New SizeF(rect.Width, rect.Height), stringFormat)
            ' The y check means the first line on a page is always drawn, even if it is too tall,
            ' so an oversized line cannot request pages forever.
            If y > e.PageSettings.HardMarginY AndAlso (y + stringSize.Height > e.PageSettings.Bounds.Height - (e.PageSettings.HardMarginY * 2)) Then
                e.HasMorePages = True
                Return
            End If
            e.Graphics.DrawString(s, _myfont, Brushes.Black, rect)
            ' Lines are removed only after drawing, so a line that did not fit stays at the front
            ' of the queue for the next page.
            Lines.Dequeue()
            y += stringSize.Height
        End While
    End Sub
End Class
End Namespace
