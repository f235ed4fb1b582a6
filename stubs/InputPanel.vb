' Stand-in for the handheld's soft keyboard, a device this machine has not. It only keeps
' whether the keyboard would be shown; nothing is drawn.
Namespace Microsoft.WindowsCE.Forms
Public Class InputPanel
    Public Property Enabled As Boolean
End Class
End Namespace
