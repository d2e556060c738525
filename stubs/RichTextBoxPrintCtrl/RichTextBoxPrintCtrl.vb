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
            e.Graphics.MeasureString(part, Font, e.MarginBounds.Size, System.Drawing.StringFormat.GenericDefault, fitted, lines)
            e.Graphics.DrawString(part.Substring(0, fitted), Font, System.Drawing.Brushes.Black, e.MarginBounds)
            Return charFrom + fitted
        End Function

    End Class

End Namespace
