''' <summary>
''' One season's name, HTML file and won, lost and tied counts.
''' </summary>
Public Class clsIndexOutput
    Public SeasonName As String
    Public HtmlFile As String
    Public Won As Integer
    Public Lost As Integer
    Public Tied As Integer
End Class
