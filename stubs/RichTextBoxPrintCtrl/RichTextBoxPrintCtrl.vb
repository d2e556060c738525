' Stand-in for the printing RichTextBox that LanveZa's designer creates (an outside DLL that is
' not available here): a RichTextBox that can draw its own text onto printed pages.
Namespace RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits System.Windows.Forms.RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom up to charTo that fits in the page's margins and returns the
        ''' index of the first character left for the next page.
        ''' </summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer
            Dim part As String = Text.Substring(charFrom, charTo - charFrom)
            Dim fitted, lines As Integer
            Dim area As System.Drawing.RectangleF = e.MarginBounds
            ' Mono's printer Graphics (the one with no visible clip) takes each unit as a point, not as
            ' 1/100 inch, and its DrawString cuts the layout off short of what MeasureString fitted.
            If e.Graphics.IsVisibleClipEmpty Then area = New System.Drawing.RectangleF(area.X * 0.72F, area.Y * 0.72F, area.Width * 0.72F, area.Height * 0.72F)
            e.Graphics.MeasureString(part, Font, area.Size, System.Drawing.StringFormat.GenericDefault, fitted, lines)
            Dim noclip As New System.Drawing.StringFormat(System.Drawing.StringFormat.GenericDefault) With {.FormatFlags = System.Drawing.StringFormatFlags.NoClip}
            e.Graphics.DrawString(part.Substring(0, fitted), Font, System.Drawing.Brushes.Black, area, noclip)
            Return charFrom + fitted
        End Function

    End Class

End Namespace
