''' <summary>
''' Subclass of the Windows Forms ListBox that adds no members of its own.
''' </summary>
Public Class ListBox_T
    Inherits System.Windows.Forms.ListBox

End Class
