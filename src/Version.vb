''' <summary>
''' Shows the notes of a newer version; Main.TSM_CheckUpdates_Click fills TB_Text.
''' </summary>
Public Class Version
End Class
