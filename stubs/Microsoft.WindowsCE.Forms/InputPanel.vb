' Stand-in for the Pocket PC soft input panel (Microsoft.WindowsCE.Forms.InputPanel of the
' device's .NET Compact Framework), which can't be had here. frmMain only creates one, so this
' plain class holds nothing: there is no on-screen keyboard to show.
Public Class InputPanel
End Class
