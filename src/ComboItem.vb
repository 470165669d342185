''' <summary>
''' A news entry in Rate.CB_RSS. The combo shows ToString, which RSS_Show also compares with the
''' newest entry to skip an unchanged feed.
''' </summary>
Public Class ComboItem
    Private ItemTitle As String
    Public ItemLink As String
    Public ItemBody As String
    Public ItemTime As Date
    Public MainTitle As String
    Public MainURL As String

    Public Sub New(ByVal itemTitle As String, ByVal itemLink As String, ByVal itemBody As String, _
                   ByVal itemTime As Date, ByVal mainTitle As String, ByVal mainURL As String)
        Me.ItemTitle = itemTitle
        Me.ItemLink = itemLink
        Me.ItemBody = itemBody
        Me.ItemTime = itemTime
        Me.MainTitle = mainTitle
        Me.MainURL = mainURL
    End Sub

    Public Overrides Function ToString() As String
        Return Format(ItemTime, "HH:mm") & " - " & ItemTitle
    End Function
End Class
