''' <summary>
''' Stand-in for the Pocket PC soft input panel (the on-screen keyboard), a device part that the
''' desktop framework does not have. It only keeps whether the panel is enabled; nothing is drawn.
''' </summary>
Public Class InputPanel
    Public Property Enabled As Boolean
End Class
