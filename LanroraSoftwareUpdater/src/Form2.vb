''' <summary>
''' The help window: Form1 gives it its title and the product's help page.
''' </summary>
Public Class Form2

End Class
