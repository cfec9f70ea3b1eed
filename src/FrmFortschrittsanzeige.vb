''' <summary>
''' Small progress window. The callers create it with New, set lblFortschritt and PBarFortschritt,
''' place it with Left/Top and hide it with Visible = False when done.
''' </summary>
Public Class FrmFortschrittsanzeige
End Class
