''' <summary>
''' An instrument in the hidden-instrument list boxes of Setting. Its text is the code, so
''' BT_Del_Click can select a returned entry by setting the list box's Text to the code.
''' </summary>
Public Class ListItem
    Public ItemName As String
    Public ItemCode As String

    Public Sub New(ByVal name As String, ByVal code As String)
        ItemName = name
        ItemCode = code
    End Sub

    Public Overrides Function ToString() As String
        Return ItemCode
    End Function
End Class
