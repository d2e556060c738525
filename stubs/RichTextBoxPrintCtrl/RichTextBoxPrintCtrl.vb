' Stand-in for the printing RichTextBox that LanveZa's designer creates (an outside DLL that is
' not available here): a RichTextBox that can draw its own text onto printed pages.
Namespace RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits System.Windows.Forms.RichTextBox

    End Class

End Namespace
