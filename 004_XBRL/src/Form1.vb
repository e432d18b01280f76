''' <summary>
''' Controls, layout and disposal are set up in the designer-generated partial class.
''' </summary>
Public Class Form1

End Class
