''' <summary>
''' Layout is designer-only; the video area is PanelPlayer, filling below the header.
''' </summary>
Public Class FrmVCD

End Class
